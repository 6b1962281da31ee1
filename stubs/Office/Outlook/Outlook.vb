' Stands in for the Outlook host program as reached through Microsoft.Office.Interop.Outlook.
' EQMS (frmLicence, frmSendMail) does New Application -> CreateItem(olMailItem) -> sets To, Subject,
' BodyFormat, Body or HTMLBody -> Attachments.Add(path) -> Send() or Display(). Those are the only
' members here. There is no mail program: Send writes the message as a text file into the outbox
' folder, Display writes it into the "drafts" folder inside the outbox, so a run can read both.
' The outbox is the folder named by the environment variable EQMS_OUTBOX, else "outbox" beside the
' running program.
Option Strict On

Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlItemType
        olMailItem = 0
    End Enum

    Public Enum OlBodyFormat
        olFormatPlain = 1
        olFormatHTML = 2
    End Enum

    ''' <summary>The Outlook program.</summary>
    Public Class Application

        ''' <summary>A new, empty mail item (EQMS asks for olMailItem only).</summary>
        Public Function CreateItem(ByVal ItemType As OlItemType) As Object
            Return New MailItem()
        End Function

        ''' <summary>The outbox folder: EQMS_OUTBOX if set, else "outbox" beside the running program.</summary>
        Friend Shared ReadOnly Property OutboxFolder As String
            Get
                Dim ls_Folder As String = Environment.GetEnvironmentVariable("EQMS_OUTBOX")
                If String.IsNullOrEmpty(ls_Folder) Then
                    ls_Folder = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "outbox")
                End If
                Return ls_Folder
            End Get
        End Property

    End Class

    ''' <summary>The files attached to one mail item.</summary>
    Public Class Attachments

        Private ReadOnly mo_Files As New List(Of String)

        ''' <summary>Attaches a file. A file that cannot be found throws, as in Outlook.</summary>
        Public Sub Add(ByVal Source As Object)
            Dim ls_File As String = Convert.ToString(Source)
            If String.IsNullOrEmpty(ls_File) OrElse Not File.Exists(ls_File) Then
                Throw New COMException("Cannot find this file. Verify the path and file name are correct.", &H80070002)
            End If
            mo_Files.Add(Path.GetFullPath(ls_File))
        End Sub

        Friend ReadOnly Property Files As List(Of String)
            Get
                Return mo_Files
            End Get
        End Property

    End Class

    ''' <summary>One mail message.</summary>
    Public Class MailItem

        Private ReadOnly mo_Attachments As New Attachments()

        Public Property [To] As String = ""
        Public Property Subject As String = ""
        Public Property Body As String = ""
        Public Property HTMLBody As String = ""
        Public Property BodyFormat As OlBodyFormat = OlBodyFormat.olFormatPlain

        Public ReadOnly Property Attachments As Attachments
            Get
                Return mo_Attachments
            End Get
        End Property

        ''' <summary>Sends the message: it is written into the outbox folder. A message with no
        ''' recipient throws, as in Outlook.</summary>
        Public Sub Send()
            If String.IsNullOrWhiteSpace([To]) Then
                Throw New COMException("There must be at least one name or contact group in the To, Cc, or Bcc box.", &H80004005)
            End If
            WriteTo(Application.OutboxFolder, "Sent")
        End Sub

        ''' <summary>Shows the message to the user to finish and send; here it is written into the
        ''' "drafts" folder inside the outbox and is not sent.</summary>
        Public Sub Display()
            WriteTo(Path.Combine(Application.OutboxFolder, "drafts"), "Displayed (not sent)")
        End Sub

        Private Sub WriteTo(ByVal Folder As String, ByVal Status As String)
            Directory.CreateDirectory(Folder)
            Dim lo_Text As New StringBuilder()
            lo_Text.AppendLine("Status: " & Status)
            lo_Text.AppendLine("Date: " & DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss"))
            lo_Text.AppendLine("To: " & [To])
            lo_Text.AppendLine("Subject: " & Subject)
            lo_Text.AppendLine("BodyFormat: " & BodyFormat.ToString())
            For Each ls_File As String In mo_Attachments.Files
                lo_Text.AppendLine("Attachment: " & Path.GetFileName(ls_File) & " (" & New FileInfo(ls_File).Length & " bytes)")
            Next
            lo_Text.AppendLine("--- Body ---")
            lo_Text.AppendLine(Body)
            lo_Text.AppendLine("--- HTMLBody ---")
            lo_Text.AppendLine(HTMLBody)
            lo_Text.AppendLine("--- End ---")
            Dim ls_Name As String = DateTime.Now.ToString("yyyyMMdd-HHmmss-fff") & "_" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".txt"
            File.WriteAllText(Path.Combine(Folder, ls_Name), lo_Text.ToString(), New UTF8Encoding(False))
        End Sub

    End Class

End Namespace
