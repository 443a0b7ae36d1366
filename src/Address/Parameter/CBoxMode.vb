Namespace Address.Parameter
    ''' <summary>
    ''' ボックス宛先
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CBoxMode

#Region "Fields"

        ''' <summary>
        ''' Both values feed CAddressInfo.GetKeyString, Name before BoxID, so changing either one
        ''' changes that key.
        ''' </summary>
        Private myName As String = ""
        Private myBoxID As String = ""

#End Region

#Region "Properties"

        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal value As String)
                myName = value
            End Set
        End Property

        Public Property BoxID() As String
            Get
                Return myBoxID
            End Get
            Set(ByVal value As String)
                myBoxID = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies both strings by assignment; there are no nested objects to duplicate.
        ''' </summary>
        Public Function Copy() As CBoxMode
            Dim Obj As New CBoxMode
            With Obj
                .Name = Me.Name
                .BoxID = Me.BoxID
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' objInfo must not be Nothing. The comparison is ordinal and case-sensitive, Name first,
        ''' then BoxID.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CBoxMode) As Boolean
            With objInfo
                If Not Me.Name.Equals(.Name) Then Return False
                If Not Me.BoxID.Equals(.BoxID) Then Return False
            End With
            Return True
        End Function

        ''' <summary>
        ''' Returns both fields to "", the same as a new instance; CAddressInfo.SetDefault calls
        ''' this instead of replacing the object.
        ''' </summary>
        Public Sub SetDefault()
            myName = ""
            myBoxID = ""
        End Sub

#End Region

    End Class
End Namespace
