Namespace Address.Parameter
    ''' <summary>
    ''' ソート設定
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.Address.Parameter")> Public Class CSort

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Holds no settings, so a copy is simply a fresh instance and nothing is carried over from
        ''' this object.
        ''' </summary>
        Public Function Copy() As CSort
            Dim Obj As New CSort
            Return Obj
        End Function

        ''' <summary>
        ''' With no fields to compare, this returns True for any argument, Nothing included, because
        ''' objInfo is never read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSort) As Boolean
            Return True
        End Function

#End Region

    End Class
End Namespace
