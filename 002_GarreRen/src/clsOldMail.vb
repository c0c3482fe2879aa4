' Wraps one System.Web.Mail message that callers build through write-only properties and then send
' with SmtpMail. Setters for the sender, the recipients and attachments ignore values that fail
' IsEmail or IsFile, so a rejected value leaves the message unchanged. Both Send overloads return
' "OK" on success or the exception's message.
Imports System.Web.Mail
Imports System.IO

Public Class clsOldMail

    ''' <summary>
    ''' Kept across sends, so settings persist between calls on the same instance.
    ''' </summary>
    Private Message As New Web.Mail.MailMessage

    Public Function Send() As String
        Try
            SmtpMail.Send(Message)
            Send = "OK"
        Catch ex As Exception
            Send = ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Skips the IsEmail checks, always sends plain text with no attachments, and keeps any fields
    ''' set through UserPass.
    ''' </summary>
    Public Function Send(ByVal Sender As String, ByVal Recipient As String, ByVal Body As String, Optional ByVal Subject As String = "") As String
        Try
            Message.From = Sender
            Message.To = Recipient
            Message.Subject = Subject
            Message.BodyFormat = MailFormat.Text
            Message.Body = Body
            Message.Attachments.Clear()

            SmtpMail.Send(Message)
            Send = "OK"
        Catch ex As Exception
            Send = ex.Message
        End Try
    End Function

    Public WriteOnly Property ServerSmtp() As String
        Set(ByVal Value As String)
            ' SmtpServer is shared on SmtpMail, so this affects every instance in the process.
            SmtpMail.SmtpServer = Value
        End Set
    End Property

    Public WriteOnly Property Sender() As String
        Set(ByVal Value As String)
            If IsEmail(Value) Then Message.From = Value
        End Set
    End Property

    Public WriteOnly Property RecipientAdd() As String
        Set(ByVal Value As String)
            ' Builds a semicolon-separated list: with To "a@x", adding "b@y" gives "a@x;b@y".
            If IsEmail(Value) Then Message.To &= IIf(Message.To = "", "", ";") & Value
        End Set
    End Property
    Public WriteOnly Property Recipient() As String
        Set(ByVal Value As String)
            If IsEmail(Value) Then Message.To = Value
        End Set
    End Property

    Public WriteOnly Property Subject() As String
        Set(ByVal Value As String)
            Message.Subject = Value
        End Set
    End Property
    ''' <summary>
    ''' Default indexed property, so obj(True) = text sets an HTML body and obj(False) = text a
    ''' plain one.
    ''' </summary>
    Default Public WriteOnly Property Body(ByVal Html As Boolean) As String
        Set(ByVal Value As String)
            Message.BodyFormat = IIf(Html, Web.Mail.MailFormat.Html, Web.Mail.MailFormat.Text)
            Message.Body = Value
        End Set
    End Property
    Public WriteOnly Property Attachment() As String
        Set(ByVal Value As String)
            ' An empty string clears all attachments, and an existing file replaces them with that
            ' one file. Any other value leaves them as they are.
            If IsFile(Value) Or Value = "" Then
                Message.Attachments.Clear()
                If Value = "" Then Exit Property
                Message.Attachments.Add(New MailAttachment(Value, MailEncoding.Base64))
            End If
        End Set
    End Property
    Public WriteOnly Property AttachmentAdd() As String
        Set(ByVal Value As String)
            If IsFile(Value) Then Message.Attachments.Add(New MailAttachment(Value, MailEncoding.Base64))
        End Set
    End Property

    Public WriteOnly Property UserPass() As String
        Set(ByVal Value As String)
            ' Clearing before the check means a value that doesn't split into exactly two parts on
            ' ";" removes any earlier credentials.
            Message.Fields.Clear()
            Dim ar() As String = Split(Value, ";")
            If ar.Length <> 2 Then Exit Property
            Message.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate", "1")
            Message.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendusername", ar(0))
            Message.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendpassword", ar(1))
        End Set
    End Property

    Private Function IsFile(ByVal File As String) As Boolean
        If File = "" Then Exit Function
        Try
            ' The constructor throws on malformed paths, which counts as not a file. An empty
            ' string has already returned False.
            Dim F As New FileInfo(File)
        Catch
            Return False
        End Try
        Return New FileInfo(File).Exists
    End Function
    Private Function IsEmail(ByVal Email As String) As Boolean
        If Not Email.Contains("@") Then Return False
        ' Only the first "@" is checked: "a@b" passes (N=1, length 3), while "@b" and "a@" fail.
        Dim N As Integer = Email.IndexOf("@")
        If N = 0 Or N = Len(Email) - 1 Then Return False
        Return True
    End Function

End Class
