' Holds device administration settings as XML-serializable data objects: finishing and output
' functions, output units, PDL entries, report print names, paper trays with their paper size, and
' the Ethernet, IEEE 1394, key, parallel, token ring and USB interface settings. Each class keeps
' plain string properties that start as "" and adds two hand-written members: Copy, which builds a
' new instance field by field, and a typed Equals, which compares field by field and stops at the
' first difference. Nested objects chain these calls, so CTray.Copy calls CTrayUnitPaperSize.Copy,
' which in turn calls the dimension's Copy. The list classes wrap CollectionBase with typed
' accessors, and their Copy and Equals walk the elements in index order, calling each element's
' own Copy and Equals.
Imports System.Collections

Namespace AdminSetting.DetailInfo.Parameter

#Region "Parameter.COutputFunction"

    ''' <summary>
    ''' Holds one string setting for each output and finishing function (shift, mail bin, staples,
    ''' punches, folds, binding, cover insert, trimming); the class never parses or checks the
    ''' values, so any string goes into and comes out of each property unchanged.
    ''' </summary>
    Public Class COutputFunction

        ''' <summary>
        ''' Every backing field starts as "" rather than Nothing, so two freshly constructed
        ''' instances compare equal and Equals can call String.Equals on each property; a property
        ''' later set to Nothing makes Equals throw NullReferenceException when that field is
        ''' reached.
        ''' </summary>
        Private myShift As String = ""
        Public Property Shift() As String
            Get
                Return myShift
            End Get
            Set(ByVal Value As String)
                myShift = Value
            End Set
        End Property
        Private myMailBin As String = ""
        Public Property MailBin() As String
            Get
                Return myMailBin
            End Get
            Set(ByVal Value As String)
                myMailBin = Value
            End Set
        End Property

        Private myCornerStaple As String = ""
        Public Property CornerStaple() As String
            Get
                Return myCornerStaple
            End Get
            Set(ByVal Value As String)
                myCornerStaple = Value
            End Set
        End Property

        Private mySideStaple As String = ""
        Public Property SideStaple() As String
            Get
                Return mySideStaple
            End Get
            Set(ByVal Value As String)
                mySideStaple = Value
            End Set
        End Property

        Private myCenterStaple As String = ""
        Public Property CenterStaple() As String
            Get
                Return myCenterStaple
            End Get
            Set(ByVal Value As String)
                myCenterStaple = Value
            End Set
        End Property

        Private myPunch2Point As String = ""
        Public Property Punch2Point() As String
            Get
                Return myPunch2Point
            End Get
            Set(ByVal Value As String)
                myPunch2Point = Value
            End Set
        End Property

        Private myPunch3Point As String = ""
        Public Property Punch3Point() As String
            Get
                Return myPunch3Point
            End Get
            Set(ByVal Value As String)
                myPunch3Point = Value
            End Set
        End Property

        Private myPunch4Point As String = ""
        Public Property Punch4Point() As String
            Get
                Return myPunch4Point
            End Get
            Set(ByVal Value As String)
                myPunch4Point = Value
            End Set
        End Property


        Private myCenterFold As String = ""
        Public Property CenterFold() As String
            Get
                Return myCenterFold
            End Get
            Set(ByVal Value As String)
                myCenterFold = Value
            End Set
        End Property

        Private myMultiCenterFold As String = ""
        Public Property MultiCenterFold() As String
            Get
                Return myMultiCenterFold
            End Get
            Set(ByVal Value As String)
                myMultiCenterFold = Value
            End Set
        End Property

        Private myZFold As String = ""
        Public Property ZFold() As String
            Get
                Return myZFold
            End Get
            Set(ByVal Value As String)
                myZFold = Value
            End Set
        End Property

        Private myZigzagFold As String = ""
        Public Property ZigzagFold() As String
            Get
                Return myZigzagFold
            End Get
            Set(ByVal Value As String)
                myZigzagFold = Value
            End Set
        End Property

        Private myLetterFold As String = ""
        Public Property LetterFold() As String
            Get
                Return myLetterFold
            End Get
            Set(ByVal Value As String)
                myLetterFold = Value
            End Set
        End Property

        Private myMultiLetterFold As String = ""
        Public Property MultiLetterFold() As String
            Get
                Return myMultiLetterFold
            End Get
            Set(ByVal Value As String)
                myMultiLetterFold = Value
            End Set
        End Property

        Private myDoubleParallelFold As String = ""
        Public Property DoubleParallelFold() As String
            Get
                Return myDoubleParallelFold
            End Get
            Set(ByVal Value As String)
                myDoubleParallelFold = Value
            End Set
        End Property

        Private myMagazineFolding As String = ""
        Public Property MagazineFolding() As String
            Get
                Return myMagazineFolding
            End Get
            Set(ByVal Value As String)
                myMagazineFolding = Value
            End Set
        End Property

        Private myGateFold As String = ""
        Public Property GateFold() As String
            Get
                Return myGateFold
            End Get
            Set(ByVal Value As String)
                myGateFold = Value
            End Set
        End Property

        Private mySaddleStich As String = ""
        Public Property SaddleStich() As String
            Get
                Return mySaddleStich
            End Get
            Set(ByVal Value As String)
                mySaddleStich = Value
            End Set
        End Property

        Private myPerfectBinding As String = ""
        Public Property PerfectBinding() As String
            Get
                Return myPerfectBinding
            End Get
            Set(ByVal Value As String)
                myPerfectBinding = Value
            End Set
        End Property

        Private myCoverInsert As String = ""
        Public Property CoverInsert() As String
            Get
                Return myCoverInsert
            End Get
            Set(ByVal Value As String)
                myCoverInsert = Value
            End Set
        End Property

        Private myTrimming As String = ""
        Public Property Trimming() As String
            Get
                Return myTrimming
            End Get
            Set(ByVal Value As String)
                myTrimming = Value
            End Set
        End Property

        ''' <summary>
        ''' Builds an independent instance by assigning all 21 properties; because String is
        ''' immutable, sharing the string references is enough, and changing a property on the copy
        ''' never shows up in the source.
        ''' </summary>
        Public Function Copy() As COutputFunction
            Dim objInfo As New COutputFunction
            With objInfo
                .Shift = Me.Shift
                .MailBin = Me.MailBin
                .CornerStaple = Me.CornerStaple
                .SideStaple = Me.SideStaple
                .CenterStaple = Me.CenterStaple
                .Punch2Point = Me.Punch2Point
                .Punch3Point = Me.Punch3Point
                .Punch4Point = Me.Punch4Point
                .CenterFold = Me.CenterFold
                .MultiCenterFold = Me.MultiCenterFold
                .ZFold = Me.ZFold
                .ZigzagFold = Me.ZigzagFold
                .LetterFold = Me.LetterFold
                .MultiLetterFold = Me.MultiLetterFold
                .DoubleParallelFold = Me.DoubleParallelFold
                .MagazineFolding = Me.MagazineFolding
                .GateFold = Me.GateFold
                .SaddleStich = Me.SaddleStich
                .PerfectBinding = Me.PerfectBinding
                .CoverInsert = Me.CoverInsert
                .Trimming = Me.Trimming
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Overloads Equals with a typed parameter instead of overriding Object.Equals(Object), so
        ''' ArrayList-based lookups such as CollectionBase's IndexOf and Contains never call it;
        ''' objInfo must not be Nothing, because the first member access inside With would throw.
        ''' </summary>
        Public Function Equals(ByVal objInfo As COutputFunction) As Boolean
            With objInfo
                ' Checks run in declaration order and return False at the first mismatch;
                ' String.Equals is ordinal and case-sensitive, so "On" against "on" for Shift
                ' returns False without looking at any later field.
                If Not Me.Shift.Equals(.Shift) Then Return False
                If Not Me.MailBin.Equals(.MailBin) Then Return False
                If Not Me.CornerStaple.Equals(.CornerStaple) Then Return False
                If Not Me.SideStaple.Equals(.SideStaple) Then Return False
                If Not Me.CenterStaple.Equals(.CenterStaple) Then Return False
                If Not Me.Punch2Point.Equals(.Punch2Point) Then Return False
                If Not Me.Punch3Point.Equals(.Punch3Point) Then Return False
                If Not Me.Punch4Point.Equals(.Punch4Point) Then Return False
                If Not Me.CenterFold.Equals(.CenterFold) Then Return False
                If Not Me.MultiCenterFold.Equals(.MultiCenterFold) Then Return False
                If Not Me.ZFold.Equals(.ZFold) Then Return False
                If Not Me.ZigzagFold.Equals(.ZigzagFold) Then Return False
                If Not Me.LetterFold.Equals(.LetterFold) Then Return False
                If Not Me.MultiLetterFold.Equals(.MultiLetterFold) Then Return False
                If Not Me.DoubleParallelFold.Equals(.DoubleParallelFold) Then Return False
                If Not Me.MagazineFolding.Equals(.MagazineFolding) Then Return False
                If Not Me.GateFold.Equals(.GateFold) Then Return False
                If Not Me.SaddleStich.Equals(.SaddleStich) Then Return False
                If Not Me.PerfectBinding.Equals(.PerfectBinding) Then Return False
                If Not Me.CoverInsert.Equals(.CoverInsert) Then Return False
                If Not Me.Trimming.Equals(.Trimming) Then Return False
            End With

            Return True
        End Function

    End Class

#End Region

#Region "Parameter.COutputUnit"
    ''' <summary>
    ''' XmlType renames the serialized type to "Output", so XmlSerializer writes this type under
    ''' that name instead of the class name.
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Output")> _
    Public Class COutputUnit

        Private myName As String = ""
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>
        ''' Created eagerly so OutputFunction is never Nothing on a new unit, which Copy and Equals
        ''' rely on when they call methods on it directly.
        ''' </summary>
        Private myOutputFunction As New COutputFunction
        ''' <summary>
        ''' XmlElement names the serialized element "Function" instead of using the property name
        ''' OutputFunction.
        ''' </summary>
        <System.Xml.Serialization.XmlElement(ElementName:="Function")> _
        Public Property OutputFunction() As COutputFunction
            Get
                Return myOutputFunction
            End Get
            Set(ByVal Value As COutputFunction)
                myOutputFunction = Value
            End Set
        End Property

        ''' <summary>
        ''' Deep copy: the name string is shared, which is harmless because strings are immutable,
        ''' and the nested function settings are cloned.
        ''' </summary>
        Public Function Copy() As COutputUnit
            Dim objInfo As New COutputUnit
            With objInfo
                .Name = Me.Name
                ' Calls COutputFunction.Copy rather than assigning the reference, so editing
                ' copy.OutputFunction.ZFold afterwards leaves the source unit's ZFold unchanged.
                .OutputFunction = Me.OutputFunction.Copy()
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Compares the name first, then delegates to COutputFunction.Equals for all 21 function
        ''' fields; objInfo, and the OutputFunction on both sides, must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As COutputUnit) As Boolean
            With objInfo
                If Not Me.Name.Equals(.Name) Then Return False
                If Not Me.OutputFunction.Equals(.OutputFunction) Then Return False
            End With

            Return True
        End Function

    End Class

#End Region

#Region "Parameter.CPdlInfo"
    ''' <summary>
    ''' Puts the serialized type in the given XML namespace, so serialized CPdlInfo elements carry
    ''' that namespace rather than the document default.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CPdlInfo

        Private myPdlType As String = ""
        Public Property PdlType() As String
            Get
                Return myPdlType
            End Get
            Set(ByVal Value As String)
                myPdlType = Value
            End Set
        End Property

        Private myVersion As String = ""
        Public Property Version() As String
            Get
                Return myVersion
            End Get
            Set(ByVal Value As String)
                myVersion = Value
            End Set
        End Property

        Private myControllerInfo As String = ""
        Public Property ControllerInfo() As String
            Get
                Return myControllerInfo
            End Get
            Set(ByVal Value As String)
                myControllerInfo = Value
            End Set
        End Property


        ''' <summary>
        ''' Copies the three strings into a new instance; there are no nested objects, so this flat
        ''' copy is already fully independent of the source.
        ''' </summary>
        Public Function Copy() As CPdlInfo
            Dim objInfo As New CPdlInfo
            With objInfo
                .PdlType = Me.PdlType
                .Version = Me.Version
                .ControllerInfo = Me.ControllerInfo
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Returns True only when PdlType, Version and ControllerInfo all match ordinally; objInfo
        ''' must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPdlInfo) As Boolean
            With objInfo
                If Not Me.PdlType.Equals(.PdlType) Then Return False
                If Not Me.Version.Equals(.Version) Then Return False
                If Not Me.ControllerInfo.Equals(.ControllerInfo) Then Return False
            End With

            Return True
        End Function

    End Class

    ''' <summary>
    ''' Typed list of CPdlInfo over CollectionBase; the wrappers only cast and forward to the inner
    ''' IList, so ordering, indexing and exceptions follow ArrayList behavior.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CPdlInfoCollection
        Inherits CollectionBase

        ''' <summary>
        ''' Index must be in 0 to Count - 1; anything outside raises ArgumentOutOfRangeException
        ''' from the inner list.
        ''' </summary>
        Default Public Property Item(ByVal index As Integer) As CPdlInfo
            Get
                Return CType(List.Item(index), CPdlInfo)
            End Get

            Set(ByVal value As CPdlInfo)
                List.Item(index) = value
            End Set
        End Property

        ''' <summary>
        ''' Appends at the end and returns the new element's index: 0 for the first Add, 1 for the
        ''' second, and so on.
        ''' </summary>
        Public Function Add(ByVal value As CPdlInfo) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' Matches by Object.Equals, which this class does not override, so only the same instance
        ''' is found; a Copy() with equal fields gives -1.
        ''' </summary>
        Public Function IndexOf(ByVal value As CPdlInfo) As Integer
            Return (List.IndexOf(value))
        End Function

        ''' <summary>
        ''' Index may range from 0 to Count; Insert(0, x) on [a, b] gives [x, a, b], and Insert(2,
        ''' x) appends.
        ''' </summary>
        Public Sub Insert(ByVal index As Integer, ByVal value As CPdlInfo)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Removes only the first element that is the same reference as value; an equal-valued copy
        ''' that is not in the list leaves the collection unchanged.
        ''' </summary>
        Public Sub Remove(ByVal value As CPdlInfo)
            List.Remove(value)
        End Sub

        ''' <summary>
        ''' Uses reference identity, the same way IndexOf does, so True means this exact object is
        ''' stored, not merely an equal one.
        ''' </summary>
        Public Function Contains(ByVal value As CPdlInfo) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Deep copy: each element is cloned through CPdlInfo.Copy, so the new collection shares no
        ''' element instances with this one and keeps the same order.
        ''' </summary>
        Public Function Copy() As CPdlInfoCollection
            Dim objCollection As New CPdlInfoCollection

            For i As Integer = 0 To Count - 1
                objCollection.Add(Me.Item(i).Copy())
            Next

            Return objCollection
        End Function

        ''' <summary>
        ''' Order-sensitive element-by-element comparison; [a, b] against [b, a] returns False even
        ''' though both hold the same items.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CPdlInfoCollection) As Boolean
            ' A Nothing argument is treated as unequal rather than throwing, unlike the
            ' single-object Equals methods.
            If objInfo Is Nothing Then Return False
            ' A count mismatch ends the check early, so comparing 2 elements with 3 returns False
            ' without looking at any element.
            If Not objInfo.Count = Me.Count Then Return False

            For i As Integer = 0 To Me.Count - 1
                ' Calls the argument's element's typed Equals with this collection's element; a
                ' Nothing element in the argument collection throws NullReferenceException here.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
            Next

            Return True
        End Function

    End Class


#End Region
#Region "Parameter.CReportPrintCollection"
    ''' <summary>
    ''' Typed list of strings over CollectionBase, with the same wrapper pattern as the object
    ''' collections but holding immutable values.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.DetailInfo.Parameter")> _
    Public Class CReportPrintCollection
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As String
            Get
                Return CType(List.Item(index), String)
            End Get

            Set(ByVal value As String)
                List.Item(index) = value
            End Set
        End Property

        Public Function Add(ByVal value As String) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' Strings override Object.Equals with ordinal comparison, so, unlike the object
        ''' collections, lookup finds any equal string: IndexOf("A") on ["x", "A"] gives 1, but
        ''' IndexOf("a") gives -1.
        ''' </summary>
        Public Function IndexOf(ByVal value As String) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As String)
            List.Insert(index, value)
        End Sub

        ''' <summary>
        ''' Removes the first string equal in value, so on ["A", "A"] one call leaves ["A"].
        ''' </summary>
        Public Sub Remove(ByVal value As String)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As String) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Adds each string reference directly, without a per-element Copy, because strings cannot
        ''' be changed in place; the new list is still independent of this one when elements are
        ''' added, removed or replaced.
        ''' </summary>
        Public Function Copy() As CReportPrintCollection
            Dim objCollection As New CReportPrintCollection

            For i As Integer = 0 To Count - 1
                objCollection.Add(Me.Item(i))
            Next

            Return objCollection
        End Function

        ''' <summary>
        ''' Same rules as the other collections: Nothing gives False, the counts must match, and the
        ''' elements must match in order.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CReportPrintCollection) As Boolean
            If objInfo Is Nothing Then Return False
            If Not objInfo.Count = Me.Count Then Return False

            For i As Integer = 0 To Me.Count - 1
                ' Ordinal, case-sensitive string comparison; a Nothing entry in the argument
                ' collection would throw here.
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
            Next

            Return True
        End Function

    End Class


#End Region

#Region "Parameter.CTray"
    ''' <summary>
    ''' Describes one paper tray and serializes under the type name "Tray".
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="Tray")> _
    Public Class CTray

        ''' <summary>
        ''' Known values for Type; the Type setter accepts any string, so nothing forces Type to be
        ''' one of these five.
        ''' </summary>
        Public Const TrayType_FixedTray As String = "FixedTray"
        Public Const TrayType_UniversalTray As String = "UniversalTray"
        Public Const TrayType_Lct As String = "Lct"
        Public Const TrayType_Lcc As String = "Lcc"
        Public Const TrayType_MultiManual As String = "MultiManual"

        Private myTrayID As String = ""
        Public Property TrayID() As String
            Get
                Return myTrayID
            End Get
            Set(ByVal Value As String)
                myTrayID = Value
            End Set
        End Property

        Private myType As String = ""
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        Private myName As String = ""
        Public Property Name() As String
            Get
                Return myName
            End Get
            Set(ByVal Value As String)
                myName = Value
            End Set
        End Property

        ''' <summary>
        ''' Created eagerly so Copy and Equals can call PaperSize's methods without a Nothing check;
        ''' assigning Nothing later breaks both.
        ''' </summary>
        Private myPaperSize As New CTrayUnitPaperSize
        Public Property PaperSize() As CTrayUnitPaperSize
            Get
                Return myPaperSize
            End Get
            Set(ByVal Value As CTrayUnitPaperSize)
                myPaperSize = Value
            End Set
        End Property

        Private myWide As String = ""
        Public Property Wide() As String
            Get
                Return myWide
            End Get
            Set(ByVal Value As String)
                myWide = Value
            End Set
        End Property

        Private myMediaType As String = ""
        Public Property MediaType() As String
            Get
                Return myMediaType
            End Get
            Set(ByVal Value As String)
                myMediaType = Value
            End Set
        End Property

        ''' <summary>
        ''' Holds the external CCommonPaperCurrentLevel object; Copy and Equals call that type's own
        ''' Copy and Equals, so how deep and how strict those are depends on it.
        ''' </summary>
        Private myCurrentLevel As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonPaperCurrentLevel
        Public Property CurrentLevel() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonPaperCurrentLevel
            Get
                Return myCurrentLevel
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonPaperCurrentLevel)
                myCurrentLevel = Value
            End Set
        End Property


        ''' <summary>
        ''' Strings are assigned directly, and the two object-valued properties go through their own
        ''' Copy so the new tray does not share those instances with the source.
        ''' </summary>
        Public Function Copy() As CTray
            Dim objInfo As New CTray
            With objInfo
                .TrayID = Me.TrayID
                .Type = Me.Type
                .Name = Me.Name
                ' Cloning PaperSize here means later setting copy.PaperSize.SizeCode leaves this
                ' tray's PaperSize unchanged.
                .PaperSize = Me.PaperSize.Copy()
                .Wide = Me.Wide
                .MediaType = Me.MediaType
                .CurrentLevel = Me.CurrentLevel.Copy()
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Compares the seven properties in declaration order and returns at the first mismatch;
        ''' PaperSize and CurrentLevel use their typed Equals, and objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTray) As Boolean
            With objInfo
                If Not Me.TrayID.Equals(.TrayID) Then Return False
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Name.Equals(.Name) Then Return False
                If Not Me.PaperSize.Equals(.PaperSize) Then Return False
                If Not Me.Wide.Equals(.Wide) Then Return False
                If Not Me.MediaType.Equals(.MediaType) Then Return False
                If Not Me.CurrentLevel.Equals(.CurrentLevel) Then Return False
            End With

            Return True
        End Function

    End Class

    ''' <summary>
    ''' Typed list of CTray, serialized under the type name "TrayList".
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="TrayList")> _
    Public Class CTrayCollection
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CTray
            Get
                Return CType(List.Item(index), CTray)
            End Get

            Set(ByVal value As CTray)
                List.Item(index) = value
            End Set
        End Property

        Public Function Add(ByVal value As CTray) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' Reference lookup: a tray rebuilt from the same values, or obtained from Copy, is not
        ''' found and gives -1.
        ''' </summary>
        Public Function IndexOf(ByVal value As CTray) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CTray)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CTray)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CTray) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Produces a fully separate tray list, since each tray is cloned through CTray.Copy, which
        ''' also clones its paper size and current level.
        ''' </summary>
        Public Function Copy() As CTrayCollection
            Dim objCollection As New CTrayCollection

            For i As Integer = 0 To Count - 1
                objCollection.Add(Me.Item(i).Copy())
            Next

            Return objCollection
        End Function

        ''' <summary>
        ''' Order matters: the same trays in swapped slots compare unequal, and a Nothing argument
        ''' gives False.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrayCollection) As Boolean
            If objInfo Is Nothing Then Return False
            If Not objInfo.Count = Me.Count Then Return False

            For i As Integer = 0 To Me.Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
            Next

            Return True
        End Function

    End Class

#End Region

#Region "Parameter.CTrayUnitPaperSize"

    ''' <summary>
    ''' Paper size for a tray, combining a size code, a dimension object and a feed direction;
    ''' serialized as "PaperSize".
    ''' </summary>
    <System.Xml.Serialization.XmlType(TypeName:="PaperSize")> _
    Public Class CTrayUnitPaperSize

        Private mySizeCode As String = ""
        Public Property SizeCode() As String
            Get
                Return mySizeCode
            End Get
            Set(ByVal Value As String)
                mySizeCode = Value
            End Set
        End Property

        ''' <summary>
        ''' Created eagerly so Dimension is never Nothing on a new instance; Copy and Equals rely on
        ''' the external type's Copy and Equals.
        ''' </summary>
        Private myDimension As New DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonDimension
        Public Property Dimension() As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonDimension
            Get
                Return myDimension
            End Get
            Set(ByVal Value As DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Common.CCommonDimension)
                myDimension = Value
            End Set
        End Property

        Private myFeedDirection As String = ""
        Public Property FeedDirection() As String
            Get
                Return myFeedDirection
            End Get
            Set(ByVal Value As String)
                myFeedDirection = Value
            End Set
        End Property

        ''' <summary>
        ''' Clones Dimension through its own Copy so the returned paper size does not share that
        ''' object with this one.
        ''' </summary>
        Public Function Copy() As CTrayUnitPaperSize
            Dim objInfo As New CTrayUnitPaperSize
            With objInfo
                .SizeCode = Me.SizeCode
                .Dimension = Me.Dimension.Copy()
                .FeedDirection = Me.FeedDirection
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Checks SizeCode, then Dimension, then FeedDirection; objInfo and both Dimension values
        ''' must be non-Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTrayUnitPaperSize) As Boolean
            With objInfo
                If Not Me.SizeCode.Equals(.SizeCode) Then Return False
                If Not Me.Dimension.Equals(.Dimension) Then Return False
                If Not Me.FeedDirection.Equals(.FeedDirection) Then Return False
            End With

            Return True
        End Function

    End Class
#End Region

End Namespace

Namespace AdminSetting.InterfaceSetting


#Region "InterfaceSetting.CEthernet"
    ''' <summary>
    ''' Ethernet port settings held as strings, including enable state, type, address, speeds and
    ''' timeout; the class neither parses nor validates them.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CEthernet

        ''' <summary>
        ''' Candidate values for Type; the setter does not restrict Type to them.
        ''' </summary>
        Public Const EthernetType_10_100BaseT As String = "Ethernet10_100BaseT"
        Public Const EthernetType_10_100_1000BaseT As String = "Ethernet10_100_1000BaseT"
        Public Const EthernetType_100_1000BaseT As String = "Ethernet100_1000BaseT"

        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myType As String = ""
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        Private myMacAddress As String = ""
        Public Property MacAddress() As String
            Get
                Return myMacAddress
            End Get
            Set(ByVal Value As String)
                myMacAddress = Value
            End Set
        End Property

        Private mySpeedConfig As String = ""
        Public Property SpeedConfig() As String
            Get
                Return mySpeedConfig
            End Get
            Set(ByVal Value As String)
                mySpeedConfig = Value
            End Set
        End Property

        Private myCurrentSpeed As String = ""
        Public Property CurrentSpeed() As String
            Get
                Return myCurrentSpeed
            End Get
            Set(ByVal Value As String)
                myCurrentSpeed = Value
            End Set
        End Property

        Private myTimeOut As String = ""
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property


        ''' <summary>
        ''' All six properties are strings, so assigning them one by one already yields an
        ''' independent copy.
        ''' </summary>
        Public Function Copy() As CEthernet
            Dim objInfo As New CEthernet
            With objInfo
                .Enable = Me.Enable
                .Type = Me.Type
                .MacAddress = Me.MacAddress
                .SpeedConfig = Me.SpeedConfig
                .CurrentSpeed = Me.CurrentSpeed
                .TimeOut = Me.TimeOut
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Six ordinal string checks in declaration order; the first mismatch returns False, and
        ''' objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CEthernet) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.MacAddress.Equals(.MacAddress) Then Return False
                If Not Me.SpeedConfig.Equals(.SpeedConfig) Then Return False
                If Not Me.CurrentSpeed.Equals(.CurrentSpeed) Then Return False
                If Not Me.TimeOut.Equals(.TimeOut) Then Return False
            End With

            Return True
        End Function

    End Class

#End Region

#Region "InterfaceSetting.CIEEE1394"
    ''' <summary>
    ''' Has no properties, so it serializes as an element with no content.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CIEEE1394


        ''' <summary>
        ''' Nothing to copy, so this just returns a new, empty instance; the empty With block has no
        ''' effect.
        ''' </summary>
        Public Function Copy() As CIEEE1394
            Dim objInfo As New CIEEE1394
            With objInfo
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' With no fields to compare, this returns True for any instance passed in.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CIEEE1394) As Boolean
            With objInfo
            End With

            Return True
        End Function

    End Class

#End Region

#Region "InterfaceSetting.CKey"
    ''' <summary>
    ''' One key entry made of four string fields, covering its index, type, length and text, all
    ''' stored as strings with no numeric conversion.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CKey

        Private myIndex As String = ""
        Public Property Index() As String
            Get
                Return myIndex
            End Get
            Set(ByVal Value As String)
                myIndex = Value
            End Set
        End Property

        Private myType As String = ""
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        Private myLength As String = ""
        Public Property Length() As String
            Get
                Return myLength
            End Get
            Set(ByVal Value As String)
                myLength = Value
            End Set
        End Property

        ''' <summary>
        ''' The backing field is named myString, but the public property, which is also the name
        ''' XmlSerializer writes, is StringInfo.
        ''' </summary>
        Private myString As String = ""
        Public Property StringInfo() As String
            Get
                Return myString
            End Get
            Set(ByVal Value As String)
                myString = Value
            End Set
        End Property


        ''' <summary>
        ''' Flat copy of the four strings, which is enough for independence because none of them can
        ''' be changed in place.
        ''' </summary>
        Public Function Copy() As CKey
            Dim objInfo As New CKey
            With objInfo
                .Index = Me.Index
                .Type = Me.Type
                .Length = Me.Length
                .StringInfo = Me.StringInfo
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Because Length and Index are compared as strings, "8" and "08" count as different even
        ''' though they are numerically equal.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CKey) As Boolean
            With objInfo
                If Not Me.Index.Equals(.Index) Then Return False
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.Length.Equals(.Length) Then Return False
                If Not Me.StringInfo.Equals(.StringInfo) Then Return False
            End With

            Return True
        End Function

    End Class


    ''' <summary>
    ''' Typed list of CKey over CollectionBase, with element-wise deep Copy and ordered Equals.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CKeyList
        Inherits CollectionBase

        Default Public Property Item(ByVal index As Integer) As CKey
            Get
                Return CType(List.Item(index), CKey)
            End Get

            Set(ByVal value As CKey)
                List.Item(index) = value
            End Set
        End Property

        Public Function Add(ByVal value As CKey) As Integer
            Return (List.Add(value))
        End Function

        ''' <summary>
        ''' Finds a key only by reference identity; to find one by field values, loop over the items
        ''' and call CKey.Equals.
        ''' </summary>
        Public Function IndexOf(ByVal value As CKey) As Integer
            Return (List.IndexOf(value))
        End Function

        Public Sub Insert(ByVal index As Integer, ByVal value As CKey)
            List.Insert(index, value)
        End Sub

        Public Sub Remove(ByVal value As CKey)
            List.Remove(value)
        End Sub

        Public Function Contains(ByVal value As CKey) As Boolean
            Return (List.Contains(value))
        End Function

        ''' <summary>
        ''' Each key is cloned through CKey.Copy, so changing StringInfo on a key in the copy leaves
        ''' the original list's key unchanged.
        ''' </summary>
        Public Function Copy() As CKeyList
            Dim objCollection As New CKeyList

            For i As Integer = 0 To Count - 1
                objCollection.Add(Me.Item(i).Copy())
            Next

            Return objCollection
        End Function

        ''' <summary>
        ''' Returns False for Nothing or a different count, and otherwise compares keys position by
        ''' position with CKey.Equals.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CKeyList) As Boolean
            If objInfo Is Nothing Then Return False
            If Not objInfo.Count = Me.Count Then Return False

            For i As Integer = 0 To Me.Count - 1
                If Not objInfo.Item(i).Equals(Me.Item(i)) Then Return False
            Next

            Return True
        End Function

    End Class

#End Region

#Region "InterfaceSetting.CParallel"
    ''' <summary>
    ''' Parallel port settings kept as four strings; values are stored exactly as given.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CParallel

        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myMode As String = ""
        Public Property Mode() As String
            Get
                Return myMode
            End Get
            Set(ByVal Value As String)
                myMode = Value
            End Set
        End Property

        Private myProductID As String = ""
        Public Property ProductID() As String
            Get
                Return myProductID
            End Get
            Set(ByVal Value As String)
                myProductID = Value
            End Set
        End Property

        Private myTimeOut As String = ""
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property


        ''' <summary>
        ''' Copies the four strings into a new instance; nothing nested needs cloning.
        ''' </summary>
        Public Function Copy() As CParallel
            Dim objInfo As New CParallel
            With objInfo
                .Enable = Me.Enable
                .Mode = Me.Mode
                .ProductID = Me.ProductID
                .TimeOut = Me.TimeOut
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Ordinal comparison of Enable, Mode, ProductID and TimeOut, stopping at the first
        ''' difference; objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CParallel) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Mode.Equals(.Mode) Then Return False
                If Not Me.ProductID.Equals(.ProductID) Then Return False
                If Not Me.TimeOut.Equals(.TimeOut) Then Return False
            End With

            Return True
        End Function

    End Class

#End Region

#Region "InterfaceSetting.CTokenRing"
    ''' <summary>
    ''' Token ring port settings with the same six string properties as CEthernet, but without
    ''' predefined type constants.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CTokenRing

        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myType As String = ""
        Public Property Type() As String
            Get
                Return myType
            End Get
            Set(ByVal Value As String)
                myType = Value
            End Set
        End Property

        Private myMacAddress As String = ""
        Public Property MacAddress() As String
            Get
                Return myMacAddress
            End Get
            Set(ByVal Value As String)
                myMacAddress = Value
            End Set
        End Property

        Private mySpeedConfig As String = ""
        Public Property SpeedConfig() As String
            Get
                Return mySpeedConfig
            End Get
            Set(ByVal Value As String)
                mySpeedConfig = Value
            End Set
        End Property

        Private myCurrentSpeed As String = ""
        Public Property CurrentSpeed() As String
            Get
                Return myCurrentSpeed
            End Get
            Set(ByVal Value As String)
                myCurrentSpeed = Value
            End Set
        End Property

        Private myTimeOut As String = ""
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property


        ''' <summary>
        ''' Field-by-field copy of six strings, giving an independent instance.
        ''' </summary>
        Public Function Copy() As CTokenRing
            Dim objInfo As New CTokenRing
            With objInfo
                .Enable = Me.Enable
                .Type = Me.Type
                .MacAddress = Me.MacAddress
                .SpeedConfig = Me.SpeedConfig
                .CurrentSpeed = Me.CurrentSpeed
                .TimeOut = Me.TimeOut
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Returns True only when all six strings match exactly, case included; a Nothing argument
        ''' throws at the first access.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CTokenRing) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Type.Equals(.Type) Then Return False
                If Not Me.MacAddress.Equals(.MacAddress) Then Return False
                If Not Me.SpeedConfig.Equals(.SpeedConfig) Then Return False
                If Not Me.CurrentSpeed.Equals(.CurrentSpeed) Then Return False
                If Not Me.TimeOut.Equals(.TimeOut) Then Return False
            End With

            Return True
        End Function

    End Class

#End Region

#Region "InterfaceSetting.CUSB"

    ''' <summary>
    ''' USB port settings as three strings: enable state, version and timeout.
    ''' </summary>
    <System.Xml.Serialization.XmlType(Namespace:="DataObjectV511s.Device.AdminSetting.InterfaceSetting")> _
    Public Class CUSB

        Private myEnable As String = ""
        Public Property Enable() As String
            Get
                Return myEnable
            End Get
            Set(ByVal Value As String)
                myEnable = Value
            End Set
        End Property

        Private myVersion As String = ""
        Public Property Version() As String
            Get
                Return myVersion
            End Get
            Set(ByVal Value As String)
                myVersion = Value
            End Set
        End Property

        Private myTimeOut As String = ""
        Public Property TimeOut() As String
            Get
                Return myTimeOut
            End Get
            Set(ByVal Value As String)
                myTimeOut = Value
            End Set
        End Property


        ''' <summary>
        ''' Copies Enable, Version and TimeOut; strings are immutable, so this already gives a fully
        ''' separate object.
        ''' </summary>
        Public Function Copy() As CUSB
            Dim objInfo As New CUSB
            With objInfo
                .Enable = Me.Enable
                .Version = Me.Version
                .TimeOut = Me.TimeOut
            End With

            Return objInfo
        End Function

        ''' <summary>
        ''' Compares the three strings ordinally in order and returns False at the first mismatch;
        ''' objInfo must not be Nothing.
        ''' </summary>
        Public Function Equals(ByVal objInfo As CUSB) As Boolean
            With objInfo
                If Not Me.Enable.Equals(.Enable) Then Return False
                If Not Me.Version.Equals(.Version) Then Return False
                If Not Me.TimeOut.Equals(.TimeOut) Then Return False
            End With

            Return True
        End Function

    End Class

#End Region

End Namespace
