' Gathers the device's address-book data: abbreviations, group abbreviations and program keys,
' each a collection paired with its own CAddressConfiguration, plus default-address, copy and
' program-page-name settings. The constructor creates all nine members, so Copy and Equals, which
' call into every member without null checks, work on a new instance. Copy replaces each default
' member with that member's Copy. Equals compares members in a fixed order and returns False at
' the first difference.
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Address
Imports DRADEVIO.bt.psa.v4.DataObjectV511s.Device.Address.Parameter

<Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device")> Public Class CAddress

    ''' <summary>
    ''' The three configuration fields below share the type CAddressConfiguration, so a value meant
    ''' for one collection can be assigned to another without any type error.
    ''' </summary>
    Private myAbbrCollection As CAbbrCollection
    Private myGroupAbbrCollection As CGroupAbbrCollection
    Private myProgramKeyCollection As CProgramKeyCollection
    Private myAbbrConfiguration As CAddressConfiguration
    Private myGroupAbbrConfiguration As CAddressConfiguration
    Private myProgramKeyConfiguration As CAddressConfiguration
    Private myDefulatAddressSetting As CDefulatAddressSetting
    Private myCopyConfiguration As CCopyConfiguration

    ''' <summary>
    ''' Set in the constructor like the others and included in both Copy and Equals, so it takes
    ''' part in duplication and comparison on equal terms.
    ''' </summary>
    Private myProgramPageNameInf As CProgramPageNameInf

    ''' <summary>
    ''' Setters store whatever they are given, Nothing included. Copy and Equals read every
    ''' property, so each one must hold an object before either is called.
    ''' </summary>
    Public Property AbbrCollection() As CAbbrCollection
        Get
            Return Me.myAbbrCollection
        End Get
        Set(ByVal Value As CAbbrCollection)
            Me.myAbbrCollection = Value
        End Set
    End Property

    Public Property GroupAbbrCollection() As CGroupAbbrCollection
        Get
            Return Me.myGroupAbbrCollection
        End Get
        Set(ByVal Value As CGroupAbbrCollection)
            Me.myGroupAbbrCollection = Value
        End Set
    End Property

    Public Property ProgramKeyCollection() As CProgramKeyCollection
        Get
            Return Me.myProgramKeyCollection
        End Get
        Set(ByVal Value As CProgramKeyCollection)
            Me.myProgramKeyCollection = Value
        End Set
    End Property

    Public Property AbbrConfiguration() As CAddressConfiguration
        Get
            Return Me.myAbbrConfiguration
        End Get
        Set(ByVal Value As CAddressConfiguration)
            Me.myAbbrConfiguration = Value
        End Set
    End Property

    Public Property GroupAbbrConfiguration() As CAddressConfiguration
        Get
            Return Me.myGroupAbbrConfiguration
        End Get
        Set(ByVal Value As CAddressConfiguration)
            Me.myGroupAbbrConfiguration = Value
        End Set
    End Property

    Public Property ProgramKeyConfiguration() As CAddressConfiguration
        Get
            Return Me.myProgramKeyConfiguration
        End Get
        Set(ByVal Value As CAddressConfiguration)
            Me.myProgramKeyConfiguration = Value
        End Set
    End Property

    Public Property DefulatAddressSetting() As CDefulatAddressSetting
        Get
            Return Me.myDefulatAddressSetting
        End Get
        Set(ByVal Value As CDefulatAddressSetting)
            Me.myDefulatAddressSetting = Value
        End Set
    End Property

    Public Property CopyConfiguration() As CCopyConfiguration
        Get
            Return Me.myCopyConfiguration
        End Get
        Set(ByVal Value As CCopyConfiguration)
            Me.myCopyConfiguration = Value
        End Set
    End Property

    Public Property ProgramPageNameInf() As CProgramPageNameInf
        Get
            Return Me.myProgramPageNameInf
        End Get
        Set(ByVal Value As CProgramPageNameInf)
            Me.myProgramPageNameInf = Value
        End Set
    End Property

    ''' <summary>
    ''' Each member gets a fresh instance, so two CAddress objects share a member only if a setter
    ''' assigns the same object to both.
    ''' </summary>
    Public Sub New()
        Me.myAbbrCollection = New CAbbrCollection()
        Me.myGroupAbbrCollection = New CGroupAbbrCollection()
        Me.myProgramKeyCollection = New CProgramKeyCollection()
        Me.myAbbrConfiguration = New CAddressConfiguration()
        Me.myGroupAbbrConfiguration = New CAddressConfiguration()
        Me.myProgramKeyConfiguration = New CAddressConfiguration()
        Me.myDefulatAddressSetting = New CDefulatAddressSetting()
        Me.myCopyConfiguration = New CCopyConfiguration()

        Me.myProgramPageNameInf = New CProgramPageNameInf()
    End Sub

    ''' <summary>
    ''' New already fills every member with defaults; the With block then overwrites each with a
    ''' copy of this instance's member, so those defaults are discarded.
    ''' </summary>
    Public Function Copy() As CAddress
        Dim outInfo As New CAddress
        With outInfo
            ' A member added to the class needs a matching line here and in Equals, or copies and
            ' comparisons will leave it out without any error.
            .AbbrCollection = Me.AbbrCollection.Copy()
            .GroupAbbrCollection = Me.GroupAbbrCollection.Copy()
            .ProgramKeyCollection = Me.ProgramKeyCollection.Copy()
            .AbbrConfiguration = Me.AbbrConfiguration.Copy()
            .GroupAbbrConfiguration = Me.GroupAbbrConfiguration.Copy()
            .ProgramKeyConfiguration = Me.ProgramKeyConfiguration.Copy()
            .DefulatAddressSetting = Me.DefulatAddressSetting.Copy()
            .CopyConfiguration = Me.CopyConfiguration.Copy()

            .ProgramPageNameInf = Me.ProgramPageNameInf.Copy()
        End With
        Return outInfo
    End Function

    ''' <summary>
    ''' objInfo must not be Nothing. The result is True only when all nine members report equal
    ''' through their own Equals; later members are not compared once an earlier one differs.
    ''' </summary>
    Public Overloads Function Equals(ByVal objInfo As CAddress) As Boolean
        With objInfo
            If Not Me.AbbrCollection.Equals(.AbbrCollection) Then
                Return False
            End If
            If Not Me.GroupAbbrCollection.Equals(.GroupAbbrCollection) Then
                Return False
            End If
            If Not Me.ProgramKeyCollection.Equals(.ProgramKeyCollection) Then
                Return False
            End If
            If Not Me.AbbrConfiguration.Equals(.AbbrConfiguration) Then
                Return False
            End If
            If Not Me.GroupAbbrConfiguration.Equals(.GroupAbbrConfiguration) Then
                Return False
            End If
            If Not Me.ProgramKeyConfiguration.Equals(.ProgramKeyConfiguration) Then
                Return False
            End If

            If Not Me.DefulatAddressSetting.Equals(.DefulatAddressSetting) Then
                Return False
            End If
            If Not Me.CopyConfiguration.Equals(.CopyConfiguration) Then
                Return False
            End If

            If Not Me.ProgramPageNameInf.Equals(.ProgramPageNameInf) Then
                Return False
            End If
        End With
        Return True
    End Function

End Class
