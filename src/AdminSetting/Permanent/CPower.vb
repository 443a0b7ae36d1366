' Holds the power-saving settings of the admin configuration, serialized to XML as the "Power"
' element. It contains a low-power sub-object, a sleep-mode sub-object and a string key that
' selects which of the two saving modes applies. Copy and Equals handle the same three members in
' the same order. Copy calls each child's own Copy, and Equals stops at the first member that
' differs.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminSetting.Permanent.Parameter

Namespace AdminSetting.Permanent
	<System.Xml.Serialization.XmlType("Power")> _
	Public Class CPower
		''' <summary>
		''' 低電力モード設定 Low Power mode setting
		''' </summary>
        Private myLowPower As New CLowPower
        ''' <summary>
        ''' ActivateStartから遷移するモード Mode tu change from Active Start mode
        ''' </summary>
        Private mySleepMode As New CSleepMode
        ''' <summary>
        ''' Llowlevel.iniから取得する省電力の適用範囲 hantei level to Savepower mode 
        ''' </summary>
        Private mySavePowerKey As String = SavePowerKey_LowPower

        Public Property LowPower() As CLowPower
            Get
                Return myLowPower
            End Get
            Set(ByVal Value As CLowPower)
                myLowPower = Value
            End Set
        End Property

        Public Property SleepMode() As CSleepMode
            Get
                Return mySleepMode
            End Get
            Set(ByVal Value As CSleepMode)
                mySleepMode = Value
            End Set
        End Property

        Public Property SavePowerKey() As String
            Get
                Return mySavePowerKey
            End Get
            Set(ByVal Value As String)
                mySavePowerKey = Value
            End Set
        End Property

        ''' <summary>
        ''' These are the two values the code defines for SavePowerKey. A new instance starts with
        ''' SavePowerKey_LowPower.
        ''' </summary>
        Public Const SavePowerKey_LowPower As String = "LowPower"
        Public Const SavePowerKey_SleepMode As String = "SleepMode"

		Public Function Copy() As CPower
			Dim objInfo As New CPower
			With objInfo
				' Each child is copied through its own Copy method, so the new object does not
				' take the source's LowPower or SleepMode references.
				.LowPower = LowPower.Copy
				.SleepMode = SleepMode.Copy
				.SavePowerKey = SavePowerKey
			End With
			Return objInfo
		End Function

		''' <summary>
		''' This overload compares the contents member by member instead of checking reference
		''' identity. The three checks run in order and return False at the first mismatch.
		''' </summary>
		Public Function Equals(ByVal objInfo As CPower) As Boolean
            ' 同じならTrueを戻す
            If LowPower.Equals(objInfo.LowPower) = False Then Return False
            If SleepMode.Equals(objInfo.SleepMode) = False Then Return False
            ' String.Equals compares ordinally, so "lowpower" does not match "LowPower".
            If SavePowerKey.Equals(objInfo.SavePowerKey) = False Then Return False
            Return True
		End Function
	End Class
End Namespace
