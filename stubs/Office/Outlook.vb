' STAND-IN for Microsoft.Office.Interop.Outlook (Outlook through COM), which this machine does not
' have. Only what frmLicence.wp_Mail calls: New Application, CreateItem(olMailItem), MailItem with
' To, Subject, Body and Display. Nothing is sent: Display writes the mail as a .eml file into the
' outbox folder (appSettings key "MailOutbox" in the exe's .config, else "Outbox" beside the exe)
' and shows it in a plain window, as Outlook would show the draft.
' The namespace also lets the files' "Imports Microsoft.Office(.Interop)" lines resolve.
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Class Application
        Public Function CreateItem(ByVal ItemType As OlItemType) As Object
            If ItemType <> OlItemType.olMailItem Then Throw New NotSupportedException("Only mail items can be created here.")
            Return New MailItem
        End Function
    End Class

    Public Class MailItem
        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""

        ' Writes the mail into the outbox folder as an unsent .eml draft and shows it.
        Public Sub Display()
            Dim folder As String = System.Configuration.ConfigurationManager.AppSettings("MailOutbox")
            If String.IsNullOrEmpty(folder) Then folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Outbox")
            Directory.CreateDirectory(folder)
            Dim file As String = Path.Combine(folder, "mail_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & ".eml")

            Dim eml As New StringBuilder
            eml.Append("To: " & [To] & vbCrLf)
            eml.Append("Subject: " & HeaderText(Subject) & vbCrLf)
            eml.Append("Date: " & DateTime.Now.ToString("ddd, dd MMM yyyy HH:mm:ss ", Globalization.CultureInfo.InvariantCulture) & DateTime.Now.ToString("zzz").Replace(":", "") & vbCrLf)
            eml.Append("X-Unsent: 1" & vbCrLf)
            eml.Append("MIME-Version: 1.0" & vbCrLf)
            eml.Append("Content-Type: text/plain; charset=utf-8" & vbCrLf)
            eml.Append("Content-Transfer-Encoding: 8bit" & vbCrLf & vbCrLf)
            eml.Append(Body.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf))
            System.IO.File.WriteAllText(file, eml.ToString(), New UTF8Encoding(False))

            Dim view As New Form With {.Text = "Mail saved to " & file, .Width = 600, .Height = 500}
            view.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both,
                                                .Dock = DockStyle.Fill, .Text = System.IO.File.ReadAllText(file)})
            view.Show()
        End Sub

        ' A header with other than ASCII characters is written as an RFC 2047 encoded word.
        Private Shared Function HeaderText(ByVal value As String) As String
            If value.All(Function(c) AscW(c) < 128) Then Return value
            Return "=?utf-8?B?" & Convert.ToBase64String(Encoding.UTF8.GetBytes(value)) & "?="
        End Function
    End Class

End Namespace
