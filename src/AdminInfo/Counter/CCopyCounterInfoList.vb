' Keeps an ordered list of CCopyCounterInfo entries on CollectionBase, with typed wrappers so
' callers need no casts. The nested enum names the totals that can be looked up. GetByType turns
' an enum member into its name and returns the count of the first entry whose Type equals that
' name, or -1 if none does. Copy and Equals work entry by entry in list order.
Namespace AdminInfo.Counter
    <Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminInfo.Counter")> _
    Public Class CCopyCounterInfoList
        Inherits CollectionBase

#Region " ENUM "
        ''' <summary>
        ''' Member names matter, not their numeric values, because GetByType matches on ToString of
        ''' the member. Renaming a member changes which entry it finds.
        ''' </summary>
        Public Enum ETotalCopyCounterType As Integer
            BwTotal
            FullColorTotal
            MonoColorTotal
            BiColorTotal
            BwLarge
            FullColorLarge
            MonoColorLarge
            BiColorLarge
        End Enum
#End Region

#Region " FUNCTION "

#Region " Methods "
        Default Public Property Item(ByVal index As Integer) As Parameter.CCopyCounterInfo
            Get
                Return CType(MyBase.List.Item(index), Parameter.CCopyCounterInfo)
            End Get
            Set(ByVal Value As Parameter.CCopyCounterInfo)
                MyBase.List.Item(index) = Value
            End Set
        End Property

        Public Function Add(ByVal value As Parameter.CCopyCounterInfo) As Integer
            Return MyBase.List.Add(value)
        End Function

        Public Function IndexOf(ByVal value As Parameter.CCopyCounterInfo) As Integer
            Return MyBase.List.IndexOf(value)
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As Parameter.CCopyCounterInfo)
            MyBase.List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As Parameter.CCopyCounterInfo)
            MyBase.List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As Parameter.CCopyCounterInfo) As Boolean
            Return MyBase.List.Contains(value)
        End Function

        Public Function Copy() As CCopyCounterInfoList
            Dim retObjInfo As New CCopyCounterInfoList
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Adds the result of each entry's Copy rather than the entry itself, keeping the
                ' same order.
                retObjInfo.Add(Me.Item(i).Copy)
            Next i
            Return retObjInfo
        End Function

        Public Overloads Function Equals(ByVal objInfo As CCopyCounterInfoList) As Boolean
            If objInfo Is Nothing Then
                Return False
            End If
            If objInfo.Count <> Me.Count Then
                Return False
            End If
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' Entries are compared pairwise at the same index, so equal entries in a different
                ' order make the lists unequal.
                If objInfo.Item(i).Equals(Me.Item(i)) = False Then
                    Return False
                End If
            Next i
            Return True
        End Function


        ''' <summary>
        ''' GetByType()
        ''' </summary>
        ''' <param name="_Type">
        ''' </param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function GetByType(ByVal _Type As ETotalCopyCounterType) As Long
            ' For an enum value, ToString gives the member name;
            ' ETotalCopyCounterType.FullColorTotal gives "FullColorTotal".
            Dim keyType As String = _Type.ToString
            Dim i As Integer
            For i = 0 To Me.Count - 1
                ' The match is ordinal and case-sensitive, and if a Type repeats, the first
                ' matching entry wins. Example: with entries Type "BwTotal" Count 120 and Type
                ' "FullColorTotal" Count 45, GetByType(FullColorTotal) skips index 0, matches
                ' index 1 and returns 45.
                If Me.Item(i).Type.Equals(keyType) = True Then
                    Return Convert.ToInt64(Me.Item(i).Count)
                End If
            Next i
            ' -1 means no entry has that Type, which includes the case of an empty list.
            Return -1
        End Function
#End Region

#End Region

    End Class
End Namespace
