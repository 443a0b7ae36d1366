Namespace Address.Parameter
    ''' <summary>
    ''' 原稿画質
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class COriginalImage

#Region "Fields"

        ''' <summary>
        ''' Holds the single setting as a string that starts empty and returns to empty after
        ''' SetDefault, so Equals can call Type.Equals without a Nothing check.
        ''' </summary>
        Private myType As String = ""

#End Region

#Region "Properties"

        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal value As String)
                myType = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        Public Function Copy() As COriginalImage
            Dim Obj As New COriginalImage
            With Obj
                .Type = Me.Type
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Ordinal, case-sensitive comparison of Type; objInfo must not be Nothing, because its
        ''' field is read directly.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As COriginalImage) As Boolean
            With objInfo
                If Not Me.Type.Equals(.Type) Then Return False
            End With
            Return True
        End Function

        Public Sub SetDefault()
            myType = ""
        End Sub

#End Region

    End Class
End Namespace
