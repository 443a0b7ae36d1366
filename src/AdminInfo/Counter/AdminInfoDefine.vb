Imports System.Xml.Serialization

Namespace AdminInfo.Counter
''' <summary>
''' The XML namespace is part of the serialized form; changing it stops XmlSerializer reading XML
''' written with the old one.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter")> _
Public Class CTotalCounterInfoList
    Inherits System.Collections.CollectionBase

#Region "Definition"
    ''' <summary>
    ''' GetByType compares these member names as text with CTotalCounterInfo.Type, so renaming a
    ''' member stops it matching the stored entries.
    ''' </summary>
    Public Enum ETotalCounterType2
        ''' <summary>
        ''' Each member's numeric value, from Total as 0 to TotalLarge as 4, plays no part in
        ''' GetByType; only the member's name does. Reordering these members therefore leaves every
        ''' lookup unchanged.
        ''' </summary>
        Total
        DuplexTotal
        Document
        Paper
        TotalLarge
    End Enum

#End Region

#Region "CollectionBase Action"

    ''' <summary>
    ''' The getter casts the stored object back to CTotalCounterInfo. In both directions, an index
    ''' below 0 or at or beyond Count makes CollectionBase throw ArgumentOutOfRangeException.
    ''' </summary>
    Public Overloads Default Property Item(ByVal index As Integer) As Parameter.CTotalCounterInfo
        Get
            Item = CType(List(index), Parameter.CTotalCounterInfo)
        End Get
        Set(ByVal Value As Parameter.CTotalCounterInfo)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' The call goes through CollectionBase's List, so OnValidate runs first and a Nothing value
    ''' throws ArgumentNullException. The return value is the new item's position, which is Count
    ''' minus one after the add.
    ''' </summary>
    Public Overloads Function Add(ByVal value As Parameter.CTotalCounterInfo) As Integer
        Add = List.Add(value)
    End Function

    ''' <summary>
    ''' CTotalCounterInfo overloads Equals for its own type but does not override Equals(Object),
    ''' and List.IndexOf uses Equals(Object). Only the same instance is found, so a separate copy
    ''' with equal fields gives -1.
    ''' </summary>
    Public Overloads Function IndexOf(ByVal value As Parameter.CTotalCounterInfo) As Integer
        IndexOf = List.IndexOf(value)
    End Function

    ''' <summary>
    ''' Valid positions run from 0 to Count inclusive, so inserting at Count appends. Nothing is
    ''' refused here as it is in Add.
    ''' </summary>
    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As Parameter.CTotalCounterInfo)
        List.Insert(index, value)
    End Sub

    ''' <summary>
    ''' Matches by instance, as IndexOf does. CollectionBase throws ArgumentException when the
    ''' instance is not in the list.
    ''' </summary>
    Public Overloads Sub Remove(ByVal value As Parameter.CTotalCounterInfo)
        List.Remove(value)
    End Sub

    ''' <summary>
    ''' True only for the very same instance, for the reason given at IndexOf; an entry with equal
    ''' Type and Count gives False.
    ''' </summary>
    Public Overloads Function Contains(ByVal value As Parameter.CTotalCounterInfo) As Boolean
        Contains = List.Contains(value)
    End Function

    'Customized Collection Coding
    'Copy of this list
    Public Overloads Function Copy() As CTotalCounterInfoList
        ' Each item is copied through its own Copy, so changing an item in the copy leaves this
        ' list untouched.
        Dim _List As New CTotalCounterInfoList
        ' Builds a fresh list and adds the item copies in index order, so every copy sits at its
        ' original position. An empty list gives an empty copy.
        Dim i As Integer

        For i = 0 To Me.Count - 1 Step 1
            _List.Add(Me(i).Copy)
        Next i

        Return _List
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CTotalCounterInfoList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If

        ' Comparing counts first keeps the loop below from indexing past the end of the shorter
        ' list.
        If objInfo.Count <> Me.Count Then
            Return False
        End If

        Dim i As Integer
        For i = 0 To Me.Count - 1 Step 1
            ' Entries are compared position by position, so order matters: [Total, Paper] against
            ' [Paper, Total] fails at position 0 even though the contents match. Each entry of
            ' objInfo must be non-Nothing, because Equals is called on it.
            If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                Return False
            End If
        Next i

        Return True
    End Function

    ''' <summary>
    ''' Matches by the enum member's name, compared case-sensitively with Type, and the first
    ''' matching entry wins. Returns -1 when no entry has that type. Count is parsed with
    ''' Convert.ToInt64, so an empty or non-numeric Count throws FormatException and a value beyond
    ''' Int64 throws OverflowException.
    ''' </summary>
    Public Overloads Function GetByType(ByVal _Type As ETotalCounterType2) As Long
        Dim i As Integer
        Dim strType As String

        ' Enum ToString gives the member name, so DuplexTotal becomes "DuplexTotal". A value cast
        ' from an integer outside 0 to 4 gives its digits, such as "7", and then matches only an
        ' entry whose Type is that text.
        strType = _Type.ToString

        For i = 0 To Me.Count - 1 Step 1
            ' String.Equals here is ordinal. Each entry reached needs a non-Nothing Type, because
            ' the call is made on it.
            If Me.Item(i).Type.Equals(strType) Then
                ' For example, an entry with Type "Total" and Count "1250" makes GetByType(Total)
                ' return 1250. Convert.ToInt64 accepts surrounding spaces and a leading sign, so "
                ' -3 " gives -3. A Count set to Nothing gives 0 rather than an exception.
                Return Convert.ToInt64(Me.Item(i).Count)
            End If
        Next i

        ' Reached when the list is empty or no Type matches. For example, GetByType(TotalLarge) on
        ' a list holding only Total and Paper entries ends here.
        Return -1
    End Function

#End Region
End Class
End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' Holds one counter entry as two texts. Count stays a string and becomes a number only in the
''' list's GetByType, so any text passes through Copy, Equals and XML round trips unchanged.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CTotalCounterInfo

#Region "Parameter"
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property
    ''' <summary>
    ''' Both fields start as "", so Equals and the list's GetByType can call String methods on them.
    ''' Assigning Nothing through a setter removes that guarantee.
    ''' </summary>
    Private myType As String = ""

    Public Property Count() As String
        Get
            Return myCount
        End Get
        Set(ByVal Value As String)
            myCount = Value
        End Set
    End Property
    Private myCount As String = ""
#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CTotalCounterInfo
        ' The copy starts with the same texts. Setting Type or Count on either object afterwards
        ' does not affect the other, because the setters replace the reference.
        Dim objInfo As New CTotalCounterInfo

        With objInfo
            .Type = Me.Type
            .Count = Me.Count
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CTotalCounterInfo) As Boolean
        ' Compares both fields ordinally and case-sensitively, Type first, stopping at the first
        ' difference. objInfo must not be Nothing, since its properties are read without a check.
        If Type.Equals(objInfo.Type) = False Then Return False
        If Count.Equals(objInfo.Count) = False Then Return False

        Return True
    End Function
#End Region
End Class

End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' A size-by-paper-type counter table. Its XML namespace is the Parameter one, unlike the
''' total-counter list, and each of its entries carries four text fields.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CBySizeCounterInfoList
    Inherits System.Collections.CollectionBase

#Region "Definition"
    ''' <summary>
    ''' GetByType compares these member names as text with SizeCode, so renaming a member stops it
    ''' matching the stored entries.
    ''' </summary>
    Public Enum EComSizeCode
        'Value can not be duplicated
        A3
        B4
        A4
        B5
        A5
        B6
        A6
        Fls1
        Fls2
        Fls3
        Fls4
        Fls5
        Fls6
        In11x17
        ''' <summary>
        ''' Underscores are part of the matched text, so GetByType(In8_1_2x14) finds only an entry
        ''' whose SizeCode is exactly "In8_1_2x14".
        ''' </summary>
        In8_1_2x14
        In8_1_2x11
        In7_1_4x10_1_2
        In5_1_2x8_1_2
        JapanesePostCard
        ''' <summary>
        ''' Unknown gets no special handling; it matches only entries whose SizeCode is the text
        ''' "Unknown".
        ''' </summary>
        Unknown
    End Enum

#End Region

#Region "CollectionBase Action"

    ''' <summary>
    ''' Same cast and index-range rules as the total-counter list's indexer.
    ''' </summary>
    Public Overloads Default Property Item(ByVal index As Integer) As Parameter.CBySizeCounterInfo
        Get
            Item = CType(List(index), Parameter.CBySizeCounterInfo)
        End Get
        Set(ByVal Value As Parameter.CBySizeCounterInfo)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' CollectionBase refuses Nothing with ArgumentNullException. Otherwise the result is the added
    ''' item's index.
    ''' </summary>
    Public Overloads Function Add(ByVal value As Parameter.CBySizeCounterInfo) As Integer
        Add = List.Add(value)
    End Function

    ''' <summary>
    ''' CBySizeCounterInfo also only overloads Equals, so IndexOf, Contains and Remove match by
    ''' instance, not by field values.
    ''' </summary>
    Public Overloads Function IndexOf(ByVal value As Parameter.CBySizeCounterInfo) As Integer
        IndexOf = List.IndexOf(value)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As Parameter.CBySizeCounterInfo)
        List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove(ByVal value As Parameter.CBySizeCounterInfo)
        List.Remove(value)
    End Sub

    Public Overloads Function Contains(ByVal value As Parameter.CBySizeCounterInfo) As Boolean
        Contains = List.Contains(value)
    End Function

    'Customized Collection Coding
    'Copy of this collection
    Public Overloads Function Copy() As CBySizeCounterInfoList
        Dim _List As New CBySizeCounterInfoList
        Dim i As Integer

        ' Item copies go through CBySizeCounterInfo.Copy, so all four fields, Index included,
        ' carry over in the same order.
        For i = 0 To Me.Count - 1 Step 1
            _List.Add(Me(i).Copy)
        Next i

        Return _List
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CBySizeCounterInfoList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If

        If objInfo.Count <> Me.Count Then
            Return False
        End If

        Dim i As Integer
        For i = 0 To Me.Count - 1 Step 1
            ' The check is order-sensitive, and the item Equals also compares Index and PaperType.
            ' Two tables with the same counts per size but different Index texts are therefore
            ' unequal.
            If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                Return False
            End If
        Next i

        Return True
    End Function

    ''' <summary>
    ''' Same rules as CTotalCounterInfoList.GetByType: case-sensitive name match on SizeCode, first
    ''' entry wins, -1 when absent, and Count must parse as Int64. When one size appears with
    ''' several paper types, only the first entry's count is returned.
    ''' </summary>
    Public Overloads Function GetByType(ByVal _Type As EComSizeCode) As Long
        Dim i As Integer
        Dim strType As String

        ' EComSizeCode.A4.ToString gives "A4". The match is ordinal and looks at SizeCode only;
        ' PaperType is not considered.
        strType = _Type.ToString

        For i = 0 To Me.Count - 1 Step 1
            If Me.Item(i).SizeCode.Equals(strType) Then
                ' For example, entries [A4, Plain, "30"] then [A4, Thick, "5"] make GetByType(A4)
                ' return 30. A non-numeric Count on that first A4 entry throws, even if later
                ' entries would parse.
                Return Convert.ToInt64(Me.Item(i).Count)
            End If
        Next i

        ' Also the result for an empty list.
        Return -1
    End Function

#End Region

End Class

End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' One row of the by-size table. Index is free text stored with the row and is not tied to the
''' row's position in CBySizeCounterInfoList.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CBySizeCounterInfo

#Region "Parameter"
    Public Property Index() As String
        Get
            Return myIndex
        End Get
        Set(ByVal Value As String)
            myIndex = Value
        End Set
    End Property
    ''' <summary>
    ''' All four fields start as "", so Copy and Equals can call String methods on them without a
    ''' Nothing check.
    ''' </summary>
    Private myIndex As String = ""

    Public Property SizeCode() As String
        Get
            Return mySizeCode
        End Get
        Set(ByVal Value As String)
            mySizeCode = Value
        End Set
    End Property
    Private mySizeCode As String = ""

    Public Property PaperType() As String
        Get
            Return myPaperType
        End Get
        Set(ByVal Value As String)
            myPaperType = Value
        End Set
    End Property
    Private myPaperType As String = ""

    Public Property Count() As String
        Get
            Return myCount
        End Get
        Set(ByVal Value As String)
            myCount = Value
        End Set
    End Property
    Private myCount As String = ""

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CBySizeCounterInfo
        ' Field-by-field copy; later setter calls on either object leave the other unchanged.
        Dim objInfo As New CBySizeCounterInfo

        With objInfo
            .Index = Me.Index
            .SizeCode = Me.SizeCode
            .PaperType = Me.PaperType
            .Count = Me.Count
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CBySizeCounterInfo) As Boolean
        With objInfo
            ' Fields are compared ordinally in declaration order, and the first mismatch returns
            ' False. objInfo must not be Nothing, because With reads its members directly.
            If Me.Index.Equals(.Index) = False Then Return False
            If Me.SizeCode.Equals(.SizeCode) = False Then Return False
            If Me.PaperType.Equals(.PaperType) = False Then Return False
            If Me.Count.Equals(.Count) = False Then Return False
        End With

        Return True
    End Function

#End Region

End Class

End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' A Type/Count pair with the same shape and rules as CTotalCounterInfo: text-only values, ordinal
''' field comparison in Equals, and a Copy built through the setters.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CCopyCounterInfo

#Region "Parameter"
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "", so Equals can call Type.Equals without a Nothing check.
    ''' </summary>
    Private myType As String = ""

    Public Property Count() As String
        Get
            Return myCount
        End Get
        Set(ByVal Value As String)
            myCount = Value
        End Set
    End Property
    Private myCount As String = ""

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CCopyCounterInfo
        Dim objInfo As New CCopyCounterInfo

        With objInfo
            .Type = Me.Type
            .Count = Me.Count
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CCopyCounterInfo) As Boolean
        With objInfo
            ' Type is compared before Count. objInfo must not be Nothing.
            If Me.Type.Equals(.Type) = False Then Return False
            If Me.Count.Equals(.Count) = False Then Return False
        End With

        Return True
    End Function
#End Region
End Class
End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' Another text-only Type/Count pair. CModeCounterInfoList holds these objects and relies on this
''' class's Equals and Copy.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CModeCounterInfo
#Region "Parameter"
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property
    Private myType As String = ""

    Public Property Count() As String
        Get
            Return myCount
        End Get
        Set(ByVal Value As String)
            myCount = Value
        End Set
    End Property
    Private myCount As String = ""

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CModeCounterInfo
        Dim objInfo As New CModeCounterInfo

        With objInfo
            .Type = Me.Type
            .Count = Me.Count
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CModeCounterInfo) As Boolean
        With objInfo
            If Me.Type.Equals(.Type) = False Then Return False
            If Me.Count.Equals(.Count) = False Then Return False
        End With

        Return True
    End Function
#End Region
End Class
End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' Typed collection of CModeCounterInfo. It has Copy and Equals like the other lists but no
''' GetByType.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CModeCounterInfoList
    Inherits System.Collections.CollectionBase

#Region "CollectionBase Action"

    ''' <summary>
    ''' Casts back to CModeCounterInfo, and CollectionBase checks the index range.
    ''' </summary>
    Public Overloads Default Property Item(ByVal index As Integer) As Parameter.CModeCounterInfo
        Get
            Item = CType(List(index), Parameter.CModeCounterInfo)
        End Get
        Set(ByVal Value As Parameter.CModeCounterInfo)
            List(index) = Value
        End Set
    End Property

    Public Overloads Function Add(ByVal value As Parameter.CModeCounterInfo) As Integer
        Add = List.Add(value)
    End Function

    ''' <summary>
    ''' Matches by instance only, since CModeCounterInfo overloads Equals rather than overriding it.
    ''' </summary>
    Public Overloads Function IndexOf(ByVal value As Parameter.CModeCounterInfo) As Integer
        IndexOf = List.IndexOf(value)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As Parameter.CModeCounterInfo)
        List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove(ByVal value As Parameter.CModeCounterInfo)
        List.Remove(value)
    End Sub

    Public Overloads Function Contains(ByVal value As Parameter.CModeCounterInfo) As Boolean
        Contains = List.Contains(value)
    End Function

    'Customized Collection Coding
    'Copy of this list
    Public Overloads Function Copy() As CModeCounterInfoList
        Dim _List As New CModeCounterInfoList
        Dim i As Integer

        ' Copies each item in order through CModeCounterInfo.Copy. An empty list gives an empty
        ' copy.
        For i = 0 To Me.Count - 1 Step 1
            _List.Add(Me(i).Copy)
        Next i

        Return _List
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CModeCounterInfoList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If

        If objInfo.Count <> Me.Count Then
            Return False
        End If

        Dim i As Integer
        For i = 0 To Me.Count - 1 Step 1
            ' Compares position by position through CModeCounterInfo.Equals after the count check,
            ' so the same entries in another order compare unequal.
            If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                Return False
            End If
        Next i

        Return True
    End Function

#End Region
End Class
End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' A text-only Type/Count pair with the same Copy and Equals rules as the other counter entries.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CPrintCounterInfo
#Region "Parameter"
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property
    Private myType As String = ""

    Public Property Count() As String
        Get
            Return myCount
        End Get
        Set(ByVal Value As String)
            myCount = Value
        End Set
    End Property
    Private myCount As String = ""

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CPrintCounterInfo
        Dim objInfo As New CPrintCounterInfo

        With objInfo
            .Type = Me.Type
            .Count = Me.Count
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CPrintCounterInfo) As Boolean
        With objInfo
            ' Ordinal comparison, Type first. objInfo must not be Nothing.
            If Me.Type.Equals(.Type) = False Then Return False
            If Me.Count.Equals(.Count) = False Then Return False
        End With

        Return True
    End Function
#End Region
End Class
End Namespace

Namespace AdminInfo.Counter.Parameter
''' <summary>
''' Same text-only Type/Count shape as CPrintCounterInfo, with the same Copy and Equals behaviour.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Counter.Parameter")> _
Public Class CScanFaxCounterInfo
#Region "Parameter"
    Public Property Type() As String
        Get
            Return myType
        End Get
        Set(ByVal Value As String)
            myType = Value
        End Set
    End Property
    Private myType As String = ""

    Public Property Count() As String
        Get
            Return myCount
        End Get
        Set(ByVal Value As String)
            myCount = Value
        End Set
    End Property
    Private myCount As String = ""

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CScanFaxCounterInfo
        Dim objInfo As New CScanFaxCounterInfo

        With objInfo
            .Type = Me.Type
            .Count = Me.Count
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CScanFaxCounterInfo) As Boolean
        With objInfo
            If Me.Type.Equals(.Type) = False Then Return False
            If Me.Count.Equals(.Count) = False Then Return False
        End With

        Return True
    End Function
#End Region
End Class
End Namespace

Namespace AdminInfo
''' <summary>
''' Pairs a storage object with a hard-disk list. Copy and Equals hand each part to that part's own
''' Copy and Equals, so those types decide how deep the copy goes and what counts as equal.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo")> _
Public Class CStorageInf
#Region "Parameter"
    Public Property Storage() As Storage.CStorage
        Get
            Return myStorage
        End Get
        Set(ByVal Value As Storage.CStorage)
            myStorage = Value
        End Set
    End Property
    ''' <summary>
    ''' Starting with a new object lets Copy and Equals call into Storage and HardDiskList without a
    ''' Nothing check; assigning Nothing to either makes them throw.
    ''' </summary>
    Private myStorage As New Storage.CStorage

    Public Property HardDiskList() As Storage.CHardDiskList
        Get
            Return myHardDiskList
        End Get
        Set(ByVal Value As Storage.CHardDiskList)
            myHardDiskList = Value
        End Set
    End Property
    Private myHardDiskList As New Storage.CHardDiskList

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CStorageInf
        Dim objInfo As New CStorageInf

        With objInfo
            ' Storage is copied before HardDiskList. These copies replace the default instances
            ' the new object's field initializers created.
            .Storage = Me.Storage.Copy
            .HardDiskList = Me.HardDiskList.Copy
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CStorageInf) As Boolean
        With objInfo
            ' Storage is compared first, and a mismatch there skips the disk list. objInfo must
            ' not be Nothing.
            If Me.Storage.Equals(.Storage) = False Then Return False
            If Me.HardDiskList.Equals(.HardDiskList) = False Then Return False
        End With

        Return True
    End Function

#End Region

End Class
End Namespace

Namespace AdminInfo
''' <summary>
''' Certificate fields, mostly held as text, with validity and public-key details as nested objects.
''' Copy and Equals both go through all nine properties.
''' </summary>
<XmlType(Namespace:="DataObjectV511s.Device.AdminInfo")> _
Public Class CTbsCertificateInf

#Region "Parameter"
    Public Property Version() As String
        Get
            Return myVersion
        End Get
        Set(ByVal Value As String)
            myVersion = Value
        End Set
    End Property
    ''' <summary>
    ''' The string fields start as "" and the nested ones as new objects. Equals can therefore call
    ''' into each property without Nothing checks, as long as none is set to Nothing.
    ''' </summary>
    Private myVersion As String = ""

    Public Property SerialNumber() As String
        Get
            Return mySerialNumber
        End Get
        Set(ByVal Value As String)
            mySerialNumber = Value
        End Set
    End Property
    Private mySerialNumber As String = ""

    Public Property Signature() As String
        Get
            Return mySignature
        End Get
        Set(ByVal Value As String)
            mySignature = Value
        End Set
    End Property
    Private mySignature As String = ""

    Public Property Issuer() As String
        Get
            Return myIssuer
        End Get
        Set(ByVal Value As String)
            myIssuer = Value
        End Set
    End Property
    Private myIssuer As String = ""

    Public Property Validity() As Certificate.CCertificateInfValidity
        Get
            Return myValidity
        End Get
        Set(ByVal Value As Certificate.CCertificateInfValidity)
            myValidity = Value
        End Set
    End Property
    Private myValidity As New Certificate.CCertificateInfValidity

    Public Property Subject() As String
        Get
            Return mySubject
        End Get
        Set(ByVal Value As String)
            mySubject = Value
        End Set
    End Property
    Private mySubject As String = ""

    Public Property SubjectPublicKeyInfo() As Certificate.CSubjectPublicKeyInfo
        Get
            Return mySubjectPublicKeyInfo
        End Get
        Set(ByVal Value As Certificate.CSubjectPublicKeyInfo)
            mySubjectPublicKeyInfo = Value
        End Set
    End Property
    Private mySubjectPublicKeyInfo As New Certificate.CSubjectPublicKeyInfo

    Public Property SignatureAlgorithm() As String
        Get
            Return mySignatureAlgorithm
        End Get
        Set(ByVal Value As String)
            mySignatureAlgorithm = Value
        End Set
    End Property
    Private mySignatureAlgorithm As String = ""

    Public Property SignatureValue() As String
        Get
            Return mySignatureValue
        End Get
        Set(ByVal Value As String)
            mySignatureValue = Value
        End Set
    End Property
    Private mySignatureValue As String = ""

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CTbsCertificateInf
        ' Validity and SubjectPublicKeyInfo are copied through their own Copy so the copy shares
        ' no nested object; the string fields can be shared because strings cannot be changed.
        Dim objInfo As New CTbsCertificateInf

        With objInfo
            .Version = Me.Version
            .SerialNumber = Me.SerialNumber
            .Signature = Me.Signature
            .Issuer = Me.Issuer
            .Validity = Me.Validity.Copy
            .Subject = Me.Subject
            .SubjectPublicKeyInfo = Me.SubjectPublicKeyInfo.Copy
            .SignatureAlgorithm = Me.SignatureAlgorithm
            .SignatureValue = Me.SignatureValue
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CTbsCertificateInf) As Boolean
        With objInfo
            ' Fields are compared in declaration order. Strings are compared ordinally, while
            ' Validity and SubjectPublicKeyInfo go through their own Equals. The first mismatch
            ' returns False.
            If Me.Version.Equals(.Version) = False Then Return False
            If Me.SerialNumber.Equals(.SerialNumber) = False Then Return False
            If Me.Signature.Equals(.Signature) = False Then Return False
            If Me.Issuer.Equals(.Issuer) = False Then Return False
            If Me.Validity.Equals(.Validity) = False Then Return False
            If Me.Subject.Equals(.Subject) = False Then Return False
            If Me.SubjectPublicKeyInfo.Equals(.SubjectPublicKeyInfo) = False Then Return False
            If Me.SignatureAlgorithm.Equals(.SignatureAlgorithm) = False Then Return False
            If Me.SignatureValue.Equals(.SignatureValue) = False Then Return False
        End With

        Return True
    End Function

#End Region

End Class
End Namespace

Namespace AdminInfo.EnableFunctionInfo
''' <summary>
''' The XML type name is given explicitly, so renaming the class leaves the serialized name
''' unchanged.
''' </summary>
<XmlType(TypeName:="FunctionBitStatus")> _
Public Class CFunctionBitStatus
#Region "Parameters"
    Public Property FunctionCode() As String
        Get
            Return myFunctionCode
        End Get
        Set(ByVal Value As String)
            myFunctionCode = Value
            ' Every assignment, including the one XmlSerializer makes while reading, rebuilds the
            ' bit list, so IsFEK and IsSEARCHABLE_PDF follow the last non-empty code.
            SetFuncBit(Value)
        End Set
    End Property
    ''' <summary>
    ''' The "" default here does not run SetFuncBit, so a new object starts with an empty bit list
    ''' and both Is properties read False.
    ''' </summary>
    Private myFunctionCode As String = ""

    Public Property WaitReboot() As String
        Get
            Return myWaitReboot
        End Get
        Set(ByVal Value As String)
            myWaitReboot = Value
        End Set
    End Property
    Private myWaitReboot As String = ""
#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CFunctionBitStatus
        Dim objInfo As New CFunctionBitStatus

        With objInfo
            ' Going through the FunctionCode setter gives the copy its own bit list rather than
            ' sharing this one.
            .FunctionCode = Me.FunctionCode
            ' WaitReboot is plain text and plays no part in the bit properties.
            .WaitReboot = Me.WaitReboot
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CFunctionBitStatus) As Boolean
        With objInfo
            ' Only the FunctionCode and WaitReboot texts are compared, not the bit lists. Because
            ' an empty code keeps earlier bits, two objects equal by this test can still differ in
            ' IsFEK or IsSEARCHABLE_PDF.
            If Me.FunctionCode.Equals(.FunctionCode) = False Then Return False
            If Me.WaitReboot.Equals(.WaitReboot) = False Then Return False
        End With

        Return True
    End Function

    ''' <summary>
    ''' Stores the code's characters in reverse, so list position 0 holds the last character. For
    ''' "0100001" the list is 1,0,0,0,0,1,0 and position 5 holds the second character of the code,
    ''' "1".
    ''' </summary>
    Private Sub SetFuncBit(ByVal sSource As String)
        ' A Nothing or empty code returns before Clear, so the bits built from the previous
        ' non-empty code stay in place.
        If sSource Is Nothing OrElse sSource.Length = 0 Then
            Exit Sub
        End If
        ' The field initializer already creates the list, so this branch matters only if the field
        ' is Nothing when SetFuncBit runs.
        If myFuncBitList Is Nothing Then
            myFuncBitList = New ArrayList
        End If
        ' Clearing first keeps the bits of a new code from mixing with those of the code set
        ' before it.
        myFuncBitList.Clear()

        '从高位到低位，先低后高地写入ArrayList中
        For i As Integer = sSource.Length - 1 To 0 Step -1
            ' Each character is stored as a one-character String, so later tests compare text with
            ' "1". Any other character, such as "2", counts as not set.
            myFuncBitList.Add(sSource.Substring(i, 1))
        Next
    End Sub
    ''' <summary>
    ''' Excluded from the XML because the value is derived; it is rebuilt from FunctionCode whenever
    ''' that is set.
    ''' </summary>
    <XmlIgnore()> _
    Public ReadOnly Property IsFEK() As Boolean
        Get
            ' Position 11 holds the code character at index Length-12, so True needs at least 12
            ' characters; for "100000000000", position 11 is the leading "1". A code of exactly 11
            ' characters passes the Count test, but Item(11) then throws and the Catch turns that
            ' into False.
            Try
                If myFuncBitList Is Nothing Then
                    Return False
                ElseIf myFuncBitList.Count < FEK_IMAGE_BIT Then
                    Return False
                ElseIf myFuncBitList.Item(FEK_IMAGE_BIT).ToString() = Fuc_Enable Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    <XmlIgnore()> _
    Public ReadOnly Property IsSEARCHABLE_PDF() As Boolean
        Get
            ' Same pattern at position 5, which holds the character at index Length-6. "100000"
            ' gives True. A 5-character code passes the Count test, but Item(5) throws and the
            ' Catch yields False.
            Try
                If myFuncBitList Is Nothing Then
                    Return False
                ElseIf myFuncBitList.Count < FEK_SEARCHABLE_PDF_BIT Then
                    Return False
                ElseIf myFuncBitList.Item(FEK_SEARCHABLE_PDF_BIT).ToString() = Fuc_Enable Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    ''' <summary>
    ''' XmlSerializer does not write private fields, so on reading, the bits are restored only
    ''' through the FunctionCode setter.
    ''' </summary>
    Private myFuncBitList As New ArrayList
    '此位数在11位的低位开始算起
    Private Const FEK_IMAGE_BIT As Integer = 11
    ''' <summary>
    ''' Counted zero-based from the end of the code string, as FEK_IMAGE_BIT is.
    ''' </summary>
    Private Const FEK_SEARCHABLE_PDF_BIT As Integer = 5

    Private Const Fuc_Disable As String = "0"
    ''' <summary>
    ''' Compared with each stored character by String equality, which is ordinal and case-sensitive.
    ''' </summary>
    Private Const Fuc_Enable As String = "1"
#End Region
End Class
End Namespace

Namespace AdminInfo.EnableFunctionInfo
''' <summary>
''' Pairs a function code with a status text. Unlike CFunctionBitStatus, it derives nothing from
''' FunctionCode, and IsEnable reads Status alone.
''' </summary>
<XmlType(TypeName:="FunctionStatus")> _
Public Class CFunctionStatus
#Region "Parameters"
    Public Property FunctionCode() As String
        Get
            Return myFunctionCode
        End Get
        Set(ByVal Value As String)
            myFunctionCode = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "", so Equals can call FunctionCode.Equals without a Nothing check.
    ''' </summary>
    Private myFunctionCode As String = ""

    Public Property Status() As String
        Get
            Return myStatus
        End Get
        Set(ByVal Value As String)
            myStatus = Value
        End Set
    End Property
    ''' <summary>
    ''' A new object starts as Unidentifed, so IsEnable is False until a status is set.
    ''' </summary>
    Private myStatus As String = Status_Unidentifed

    ''' <summary>
    ''' Status texts are compared exactly, so a stored status must match one of these spellings
    ''' character for character to be recognised.
    ''' </summary>
    Public Const Status_WaitReboot As String = "WaitReboot"
    Public Const Status_Enable As String = "Enable"
    Public Const Status_Disable As String = "Disable"
    Public Const Status_NotSupported As String = "NotSupported"
    Public Const Status_Unidentifed As String = "Unidentifed"
    Public Const FunctionCode_FEK1 As String = "LK-101"
    Public Const FunctionCode_FEK2 As String = "LK-102"
    Public Const FunctionCode_FEK3 As String = "LK-103"

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CFunctionStatus
        Dim objInfo As New CFunctionStatus

        With objInfo
            .FunctionCode = Me.FunctionCode
            ' Copying through the setters gives the copy the same Status text, including
            ' Unidentifed for an object whose status was never set.
            .Status = Me.Status
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CFunctionStatus) As Boolean
        With objInfo
            ' FunctionCode is compared before Status, ordinally. objInfo must not be Nothing.
            If Me.FunctionCode.Equals(.FunctionCode) = False Then Return False
            If Me.Status.Equals(.Status) = False Then Return False
        End With

        Return True
    End Function

    ''' <summary>
    ''' Only the exact text "Enable" counts; WaitReboot, Disable, NotSupported and Unidentifed all
    ''' give False.
    ''' </summary>
    Public ReadOnly Property IsEnable() As Boolean
        Get
            ' As a read-only property, IsEnable is left out of the XML by XmlSerializer. A Status
            ' set to Nothing through the setter is caught here and gives False.
            If Status Is Nothing Then
                Return False
            End If

            ' Calling Equals on the constant keeps the test ordinal and case-sensitive, so
            ' "enable", or "Enable " with a trailing space, gives False.
            If Status_Enable.Equals(Status) Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

#End Region
End Class
End Namespace

Namespace AdminInfo.EnableFunctionInfo
''' <summary>
''' Collection of CFunctionStatus with an explicit XML type name. Its Copy and Equals follow the
''' same per-item, order-sensitive rules as the counter lists.
''' </summary>
<XmlType(TypeName:="FunctionStatusList")> _
Public Class CFunctionStatusList
    Inherits System.Collections.CollectionBase

#Region "CollectionBase Action"

    Public Overloads Default Property Item(ByVal index As Integer) As CFunctionStatus
        Get
            Item = CType(List(index), CFunctionStatus)
        End Get
        Set(ByVal Value As CFunctionStatus)
            List(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' CollectionBase refuses Nothing with ArgumentNullException. Otherwise the added item's index
    ''' is returned.
    ''' </summary>
    Public Overloads Function Add(ByVal value As CFunctionStatus) As Integer
        Add = List.Add(value)
    End Function

    Public Overloads Function IndexOf(ByVal value As CFunctionStatus) As Integer
        ' Matches by instance only, because CFunctionStatus overloads Equals(CFunctionStatus)
        ' instead of overriding Equals(Object).
        IndexOf = List.IndexOf(value)
    End Function

    Public Overloads Sub Insert(ByVal index As Integer, ByVal value As CFunctionStatus)
        List.Insert(index, value)
    End Sub

    Public Overloads Sub Remove(ByVal value As CFunctionStatus)
        List.Remove(value)
    End Sub

    Public Overloads Function Contains(ByVal value As CFunctionStatus) As Boolean
        Contains = List.Contains(value)
    End Function

    'Customized Collection Coding
    'Copy of this collection
    Public Overloads Function Copy() As CFunctionStatusList
        Dim _List As New CFunctionStatusList
        Dim i As Integer

        For i = 0 To Me.Count - 1 Step 1
            ' Each item goes through CFunctionStatus.Copy, so the copy holds new objects with the
            ' same FunctionCode and Status texts.
            _List.Add(Me(i).Copy)
        Next i

        Return _List
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CFunctionStatusList) As Boolean
        If objInfo Is Nothing Then
            Return False
        End If

        If objInfo.Count <> Me.Count Then
            Return False
        End If

        Dim i As Integer
        For i = 0 To Me.Count - 1 Step 1
            ' Compares per position, so a list holding LK-101 then LK-102 is not equal to one
            ' holding them in reverse order.
            If Not (objInfo.Item(i).Equals(Me.Item(i))) Then
                Return False
            End If
        Next i

        Return True
    End Function

#End Region

End Class
End Namespace

Namespace AdminInfo.ExternalCertificateInfo
''' <summary>
''' An external certificate record made of an identifier text and an issuer object. The XML type
''' name is fixed by the attribute, as with the function-status types.
''' </summary>
<XmlType(TypeName:="ExternalCertificateDetails")> _
Public Class CExternalCertificateDetails
#Region "Parameters"
    Public Property CertId() As String
        Get
            Return myCertId
        End Get
        Set(ByVal Value As String)
            myCertId = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts as "", so Equals can call CertId.Equals without a Nothing check.
    ''' </summary>
    Private myCertId As String = ""

    Public Property Issuer() As CIssuer
        Get
            Return myIssuer
        End Get
        Set(ByVal Value As CIssuer)
            myIssuer = Value
        End Set
    End Property
    ''' <summary>
    ''' Starting with a new issuer lets Copy and Equals call into Issuer without a Nothing check.
    ''' </summary>
    Private myIssuer As New CIssuer

#End Region

#Region "Process"
    'Copy
    Public Overloads Function Copy() As CExternalCertificateDetails
        Dim objInfo As New CExternalCertificateDetails

        With objInfo
            .CertId = Me.CertId
            ' Issuer is taken from CIssuer.Copy rather than as this object's reference, so what
            ' the copy shares with the original depends on that method.
            .Issuer = Me.Issuer.Copy
        End With

        Return objInfo
    End Function

    'Overloading Equals() Method
    Public Overloads Function Equals(ByVal objInfo As CExternalCertificateDetails) As Boolean
        With objInfo
            ' CertId is compared ordinally first, and Issuer equality is left to CIssuer.Equals.
            ' objInfo must not be Nothing.
            If Me.CertId.Equals(.CertId) = False Then Return False
            If Me.Issuer.Equals(.Issuer) = False Then Return False
        End With

        Return True
    End Function

#End Region

End Class
End Namespace
