Namespace AdminSetting.Permanent.Parameter
    ''' <summary>
    ''' Printing while sending (CScan.PrintInSending).
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="DataObjectV511s.Device.AdminSetting.Permanent.Parameter")> Public Class CPrintInSending

#Region "Fields"

        ''' <summary>
        ''' The field starts as an empty string so that Equals can call String.Equals on it without
        ''' a Nothing check, as long as no caller assigns Nothing through the setter.
        ''' </summary>
        Private myLongPaperSend As String = ""
        Private myPrintInFaxSending As String = ""

#End Region

#Region "Properties"

        Public Property LongPaperSend() As String
            Get
                Return myLongPaperSend
            End Get
            Set(ByVal value As String)
                myLongPaperSend = value
            End Set
        End Property

        Public Property PrintInFaxSending() As String
            Get
                Return myPrintInFaxSending
            End Get
            Set(ByVal value As String)
                myPrintInFaxSending = value
            End Set
        End Property

#End Region

#Region "Methods"

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Copies both values into a new object; because String is immutable, sharing the
        ''' references is enough for the copy to stay independent.
        ''' </summary>
        Public Function Copy() As CPrintInSending
            Dim Obj As New CPrintInSending
            With Obj
                .LongPaperSend = LongPaperSend
                .PrintInFaxSending = PrintInFaxSending
            End With
            Return Obj
        End Function

        ''' <summary>
        ''' Compares LongPaperSend, then PrintInFaxSending, with ordinal, case-sensitive
        ''' String.Equals and returns False at the first difference, so "On" against "ON" gives
        ''' False. A Nothing argument throws NullReferenceException on the first read.
        ''' </summary>
        Public Overloads Function Equals(ByVal objInfo As CPrintInSending) As Boolean
            With objInfo
                If Not LongPaperSend.Equals(.LongPaperSend) Then
                    Return False
                End If
                If Not PrintInFaxSending.Equals(.PrintInFaxSending) Then
                    Return False
                End If
            End With
            Return True
        End Function

#End Region

    End Class
End Namespace
