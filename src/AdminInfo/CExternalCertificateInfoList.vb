' Keeps an ordered list of CExternalCertificateInfo items on top of CollectionBase. Typed wrappers
' over the base List let callers read and add that type without casts. Copy builds a new list from
' each item's Copy, keeping their order. Equals compares two lists item by item at the same index.
Namespace AdminInfo
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo")> _
    Public Class CExternalCertificateInfoList
        Inherits CollectionBase

#Region " FUNCTION "
#Region " Methods "
        Default Public Property Item(ByVal index As Integer) As ExternalCertificateInfo.CExternalCertificateInfo
            Get
                ' CType throws if an object of another type was stored through the untyped base
                ' List. An index outside 0 to Count - 1 raises ArgumentOutOfRangeException from
                ' the base list.
                Return CType(MyBase.List.Item(index), ExternalCertificateInfo.CExternalCertificateInfo)
            End Get
            Set(ByVal Value As ExternalCertificateInfo.CExternalCertificateInfo)
                MyBase.List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo) As Integer
            ' Returns the zero-based position the item was appended at; for example, on an empty
            ' list it returns 0.
            Return MyBase.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo) As Integer
            Return MyBase.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As ExternalCertificateInfo.CExternalCertificateInfo)
            MyBase.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo)
            MyBase.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As ExternalCertificateInfo.CExternalCertificateInfo) As Boolean
            Return MyBase.List.Contains(value)
        End Function

        Public Function Copy() As CExternalCertificateInfoList
            Dim retObjInfo As New CExternalCertificateInfoList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                retObjInfo.Add(Me.Item(i).Copy)
            Next i
            Return retObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CExternalCertificateInfoList) As Boolean
            ' A Nothing argument or a different length makes the lists unequal before any item is
            ' looked at. Order matters, so the same items in another order are unequal.
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            Dim i As Integer
            For i = 0 To Me.Count - 1
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next i
            Return True
        End Function
#End Region
#End Region

    End Class
End Namespace
