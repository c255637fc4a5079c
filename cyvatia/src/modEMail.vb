Imports System.Text.RegularExpressions
Imports System.Net.Mail

Module modEMail

    ''' <summary>
    ''' The mail program registered for mailto opens a draft. In the body, line breaks (as
    ''' %0D%0A) and the percent, ampersand and hash signs are percent-encoded, so they survive
    ''' in the URL.
    ''' </summary>
    Public Sub SendMail(ByVal strTo As String, Optional ByVal strSubject As String = "Your framing", Optional ByVal strBody As String = "")
        ' sends an email - as requested on form S/V)

        strBody = Replace(Replace(Replace(strBody, "%", "%25"), "&", "%26"), "#", "%23")
        strBody = Replace(strBody, Environment.NewLine, "%0D%0A")
        Dim Objprocess As New Process()

        Try
            Objprocess.StartInfo.FileName = "mailto:" & strTo & "?subject=" & strSubject & "&body=" & strBody
            Objprocess.Start()
        Catch ex As Exception
            MsgBox("Unable to link to EMail program." & vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try

    End Sub

    Public Function EmailAddressCheck(ByVal emailAddress As String) As Boolean

        emailAddress = UCase(Trim(emailAddress))

        Dim pattern As String


        pattern = "^[A-Z0-9._%+-]+@[A-Z0-9.-]+\.[A-Z]{2,6}$"

        Dim emailAddressMatch As Match = Regex.Match(emailAddress, pattern)
        If emailAddressMatch.Success Then
            EmailAddressCheck = True
        Else
            EmailAddressCheck = False
        End If
    End Function

    ''' <summary>
    ''' Mail goes through an SMTP server on localhost with the current Windows credentials.
    ''' Attachments are semicolon-separated file paths, and an empty string means none.
    ''' strAttachments must not be Nothing.
    ''' </summary>
    Public Sub SendSMTP(ByVal strFrom As String, ByVal strTo As String, ByVal strSubject As String, ByVal strBody As String, ByVal strAttachments As String)

        ' see http://www.codeproject.com/Tips/650872/Easy-Send-eMail-with-VB-NET for alternative way of sending regular emails
        ' http://www.daniweb.com/web-development/vbnet-and-asp-net/code/261523/why-you-should-not-use-shell-execute-to-send-mail-clients

        Dim textfiles() As String

        ' Invalid addresses, or attachment files that are missing, throw before the Try, so the
        ' caller gets the exception rather than a message box.
        Dim Mailclass As New MailMessage(New MailAddress(strFrom), New MailAddress(strTo))
        Dim Smtpclass As New SmtpClient

        With Smtpclass
            .Host = "localhost"
            .UseDefaultCredentials = True
        End With


        With Mailclass
            .IsBodyHtml = False
            .Subject = strSubject
            .Body = strBody
            'Add attachment
            If Not strAttachments.Equals(String.Empty) Then
                ' if there are more . Needs to be Semicolon separated
                textfiles = strAttachments.Split(";".ToCharArray)
                For Each TextFile As String In textfiles
                    .Attachments.Add(New Attachment(TextFile.Trim()))
                Next
            End If
        End With

        Try  ' now use the MailClass clss to actually send this
            Smtpclass.Send(Mailclass)
            MsgBox("EMail sent to " & strTo, MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox("Problem sending EMail." & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Oops")
        Finally
            Mailclass.Dispose()
            Smtpclass.Dispose()
        End Try

    End Sub

End Module
