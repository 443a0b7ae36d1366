' Stores a certificate's algorithm, public key, issuer and subject unique IDs and extension, each
' as an uninterpreted string. The constructor sets all five to empty strings. Copy copies each one
' into a new instance. Equals compares them in declaration order and returns False at the first
' mismatch.
Imports System.Xml.Serialization

Namespace AdminInfo.Certificate
    <XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Certificate")> _
    Public Class CSubjectPublicKeyInfo

#Region " FIELD "
        ''' <summary>
        ''' All five fields are compared with String.Equals, so none of them may be Nothing on this
        ''' instance when Equals runs.
        ''' </summary>
        Private myAlgorithm As String '    <element name="Algorithm" type="string" />
        Private mySubjectPublicKey As String ' <element name="SubjectPublicKey" type="string" />
        Private myIssuerUniqueID As String ' <element name="IssuerUniqueID" type="string" />
        Private mySubjectUniqueID As String ' <element name="SubjectUniqueID" type="string" />
        Private myExtension As String '  <element name="Extension" type="string" />
#End Region

#Region " PROPERTY "
        Public Property Algorithm() As String
            Get
                Return myAlgorithm
            End Get
            Set(ByVal Value As String)
                myAlgorithm = Value
            End Set
        End Property
        Public Property SubjectPublicKey() As String
            Get
                Return mySubjectPublicKey
            End Get
            Set(ByVal Value As String)
                mySubjectPublicKey = Value
            End Set
        End Property
        Public Property IssuerUniqueID() As String
            Get
                Return myIssuerUniqueID
            End Get
            Set(ByVal Value As String)
                myIssuerUniqueID = Value
            End Set
        End Property
        Public Property SubjectUniqueID() As String
            Get
                Return mySubjectUniqueID
            End Get
            Set(ByVal Value As String)
                mySubjectUniqueID = Value
            End Set
        End Property
        Public Property Extension() As String
            Get
                Return myExtension
            End Get
            Set(ByVal Value As String)
                myExtension = Value
            End Set
        End Property
#End Region

#Region " FUNCTION "
        ''' <summary>
        ''' Empty strings, not Nothing, keep Equals working on a freshly built instance. They also
        ''' cover a partly deserialized one, since XmlSerializer runs this constructor first and
        ''' then overwrites only the elements present.
        ''' </summary>
        Public Sub New()
            myAlgorithm = ""
            mySubjectPublicKey = ""
            myIssuerUniqueID = ""
            mySubjectUniqueID = ""
            myExtension = ""
        End Sub

        ''' <summary>
        ''' Strings are immutable, so sharing them leaves nothing changeable in common between the
        ''' original and the copy.
        ''' </summary>
        Public Function Copy() As CSubjectPublicKeyInfo

            Dim retObjInfo As CSubjectPublicKeyInfo = New CSubjectPublicKeyInfo
            With retObjInfo
                .Algorithm = Me.Algorithm
                .SubjectPublicKey = Me.SubjectPublicKey
                .IssuerUniqueID = Me.IssuerUniqueID
                .SubjectUniqueID = Me.SubjectUniqueID
                .Extension = Me.Extension
            End With
            Return retObjInfo
        End Function


        ''' <summary>
        ''' The comparison is ordinal and case-sensitive across all five fields, so a key string
        ''' that differs only in letter case or whitespace makes the objects unequal. objInfo itself
        ''' must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CSubjectPublicKeyInfo) As Boolean

            With objInfo
                If Me.Algorithm.Equals(.Algorithm) = False Then
                    Return False
                End If
                If Me.SubjectPublicKey.Equals(.SubjectPublicKey) = False Then
                    Return False
                End If
                If Me.IssuerUniqueID.Equals(.IssuerUniqueID) = False Then
                    Return False
                End If
                If Me.SubjectUniqueID.Equals(.SubjectUniqueID) = False Then
                    Return False
                End If
                If Me.Extension.Equals(.Extension) = False Then
                    Return False
                End If
            End With
            Return True
        End Function
#End Region
    End Class
End Namespace
