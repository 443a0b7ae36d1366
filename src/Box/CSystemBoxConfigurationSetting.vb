' Stores one box feature's setting as three strings, an enable flag and two document counts. Copy
' duplicates the strings, and Equals compares them as text.
Namespace Box
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Box")> _
Public Class CSystemBoxConfigurationSetting

    ''' <summary>
    ''' Values are kept as strings, not numbers; nothing here parses them or checks their range.
    ''' </summary>
    Private myEnable As String
    Private myNumberOfDocument As String
    Private myMaxNumberOfDocument As String

    Public Property Enable() As String
        Get
            Return Me.myEnable
        End Get
        Set(ByVal value As String)
            Me.myEnable = value
        End Set
    End Property

    Public Property NumberOfDocument() As String
        Get
            Return Me.myNumberOfDocument
        End Get
        Set(ByVal value As String)
            Me.myNumberOfDocument = value
        End Set
    End Property

    Public Property MaxNumberOfDocument() As String
        Get
            Return Me.myMaxNumberOfDocument
        End Get
        Set(ByVal value As String)
            Me.myMaxNumberOfDocument = value
        End Set
    End Property

    ''' <summary>
    ''' All three start as "" so Equals can call String.Equals on this instance's fields without a
    ''' null check.
    ''' </summary>
    Public Sub New()
        Me.myEnable = ""
        Me.myNumberOfDocument = ""
        Me.myMaxNumberOfDocument = ""
    End Sub

    Public Function Copy() As CSystemBoxConfigurationSetting
        Dim result As New CSystemBoxConfigurationSetting
        With result
            .Enable = Me.Enable
            .NumberOfDocument = Me.NumberOfDocument
            .MaxNumberOfDocument = Me.MaxNumberOfDocument
        End With
        Return result
    End Function

    ''' <summary>
    ''' Comparison is ordinal text equality, not numeric: NumberOfDocument "05" and "5" compare
    ''' unequal. objInfo must not be Nothing, while a Nothing field on objInfo simply yields False.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CSystemBoxConfigurationSetting) As Boolean
        With objInfo
            If Not Me.Enable.Equals(.Enable) Then
                Return False
            End If
            If Not Me.NumberOfDocument.Equals(.NumberOfDocument) Then
                Return False
            End If
            If Not Me.MaxNumberOfDocument.Equals(.MaxNumberOfDocument) Then
                Return False
            End If
        End With
        Return True
    End Function

End Class
End Namespace
