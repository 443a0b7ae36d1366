' Holds one device serial number paired with a CFunctionBitStatus as an XML-serializable value
' named EnableFunctionInfo2. The imported namespace lets CFunctionBitStatus be written
' unqualified. The constructor fills both members so that Copy and Equals can dereference them at
' once. Copy builds a new instance and gives it the result of the bit status's own Copy. Equals
' compares the serial number first and the bit status second, and returns False at the first
' difference.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.AdminInfo.EnableFunctionInfo

Namespace AdminInfo
    <Xml.Serialization.XmlTypeAttribute(TypeName:="EnableFunctionInfo2")> _
    Public Class CEnableFunctionInfo2

#Region " FIELD "

#Region " Properties "
        ''' <summary>DeviceSerialNumber</summary>
        ''' <remarks></remarks>
        Private myDeviceSerialNumber As String

        ''' <summary>FunctionBitStatus</summary>
        ''' <remarks></remarks>
        Private myFunctionBitStatus As CFunctionBitStatus
#End Region

#End Region

#Region " PROPERTY "

#Region " Properties "

        ''' <summary>
        ''' DeviceSerialNumber
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property DeviceSerialNumber() As String
            Get
                Return myDeviceSerialNumber
            End Get
            Set(ByVal Value As String)
                myDeviceSerialNumber = Value
            End Set
        End Property

        ''' <summary>
        ''' FunctionBitStatus
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Property FunctionBitStatus() As CFunctionBitStatus
            Get
                Return myFunctionBitStatus
            End Get
            Set(ByVal Value As CFunctionBitStatus)
                myFunctionBitStatus = Value
            End Set
        End Property

#End Region

#End Region

#Region " FUNCTION "

#Region " Methods "
        ''' <summary>
        ''' An empty string and a new bit status keep both members non-Nothing, which Copy and
        ''' Equals rely on. XmlSerializer also needs this public parameterless constructor.
        ''' </summary>
        Public Sub New()
            myDeviceSerialNumber = ""
            myFunctionBitStatus = New CFunctionBitStatus()
        End Sub

        ''' <summary>
        ''' Copy
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function Copy() As CEnableFunctionInfo2

            Dim retObjInfo As CEnableFunctionInfo2 = New CEnableFunctionInfo2
            With retObjInfo
                .DeviceSerialNumber = DeviceSerialNumber
                ' The bit status is given the result of its own Copy rather than the same
                ' reference as this instance.
                .FunctionBitStatus = FunctionBitStatus.Copy()
            End With
            Return retObjInfo
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing, and neither may this instance's serial number, because both
        ''' are dereferenced. The serial number check uses String.Equals, so it is ordinal and
        ''' case-sensitive.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CEnableFunctionInfo2) As Boolean

            With objInfo
                If DeviceSerialNumber.Equals(.DeviceSerialNumber) = False Then
                    Return False
                End If
                If FunctionBitStatus.Equals(.FunctionBitStatus) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

#End Region

    End Class
End Namespace
