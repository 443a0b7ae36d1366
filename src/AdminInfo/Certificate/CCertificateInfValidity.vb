' Holds a certificate validity period as two free-form strings, with no parsing or date checking.
' Copy and Equals treat both strings as plain values, and GetTerm joins them into one display
' string.
Imports System.Xml.Serialization

Namespace AdminInfo.Certificate
    <XmlType(Namespace:="DataObjectV511s.Device.AdminInfo.Certificate")> _
    Public Class CCertificateInfValidity

#Region " FIELD "
        Private mynotBefore As String '    <attribute name="notBefore" type="string" use="required" />
        Private mynotAfter As String '    <attribute name="notAfter" type="string" use="required" />
#End Region

#Region " PROPERTY "
        Public Property notBefore() As String
            Get
                Return mynotBefore
            End Get
            Set(ByVal Value As String)
                mynotBefore = Value
            End Set
        End Property
        Public Property notAfter() As String
            Get
                Return mynotAfter
            End Get
            Set(ByVal Value As String)
                mynotAfter = Value
            End Set
        End Property
#End Region

#Region " FUNCTION "
        ''' <summary>
        ''' Both bounds start as empty strings, so Equals and GetTerm never see Nothing unless a
        ''' caller assigns it.
        ''' </summary>
        Public Sub New()
            mynotBefore = ""
            mynotAfter = ""
        End Sub

        Public Function Copy() As CCertificateInfValidity

            Dim retObjInfo As CCertificateInfValidity = New CCertificateInfValidity
            With retObjInfo
                .notBefore = Me.notBefore
                .notAfter = Me.notAfter
            End With
            Return retObjInfo
        End Function


        ''' <summary>
        ''' The comparison is ordinal and case-sensitive, so two different spellings of the same
        ''' moment count as unequal. objInfo must not be Nothing.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CCertificateInfValidity) As Boolean

            With objInfo
                If Me.notBefore.Equals(.notBefore) = False Then
                    Return False
                End If
                If Me.notAfter.Equals(.notAfter) = False Then
                    Return False
                End If
            End With
            Return True
        End Function

        Public Function GetTerm() As String

            ' Joins the bounds with " - " between them; notBefore "X" and notAfter "Y" give "X -
            ' Y". With the constructor's empty strings the result is " - ".
            Dim strterm As String = mynotBefore + " - " + mynotAfter
            Return strterm


        End Function
#End Region
    End Class
End Namespace
