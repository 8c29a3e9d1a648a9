' Stand-in for Microsoft Outlook and its interop assembly, which cannot run here: a plain mail
' store with only the members that TELRIRIA calls. Mails are built from the template's text and
' saved as text files in the folder named by TELRIRIA_OUTLOOK_DIR (by default Outlook/Inbox in
' the user's local application data). With TELRIRIA_NO_OUTLOOK set to any value, Outlook cannot
' start, as on a machine where Outlook is not installed.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Namespace Microsoft.Office.Interop.Outlook
    Public Enum OlDefaultFolders
        olFolderInbox = 6
    End Enum

    <ProgId("Outlook.Application")>
    Public Class Application
        ''' <summary>
        ''' Without Outlook installed, creating it fails with REGDB_E_CLASSNOTREG.
        ''' </summary>
        Public Sub New()
            If Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable("TELRIRIA_NO_OUTLOOK")) Then
                Throw New COMException("Outlook.Application is not registered.", -2147221164)
            End If
        End Sub

        Public Function GetNamespace(type As String) As [NameSpace]
            Return New [NameSpace]()
        End Function

        ''' <summary>
        ''' A missing template raises the COMException that Outlook raises (STG_E_FILENOTFOUND).
        ''' </summary>
        Public Function CreateItemFromTemplate(templatePath As String, Optional inFolder As Object = Nothing) As Object
            If Not File.Exists(templatePath) Then
                Throw New COMException("Cannot open file: " & templatePath, -2147287038)
            End If
            Return New MailItem With {.HTMLBody = File.ReadAllText(templatePath), .Folder = inFolder}
        End Function
    End Class

    Public Class [NameSpace]
        Public Function GetDefaultFolder(folderType As OlDefaultFolders) As MAPIFolder
            Return New MAPIFolder With {.Path = If(Environment.GetEnvironmentVariable("TELRIRIA_OUTLOOK_DIR"),
                System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Outlook", folderType.ToString().Substring(8)))}
        End Function
    End Class

    Public Class MAPIFolder
        Public Property Path As String
    End Class

    Public Class Recipients
        Inherits List(Of String)
    End Class

    Public Class MailItem
        Public Property Subject As String
        Public Property [To] As String
        Public Property HTMLBody As String
        Public ReadOnly Property Recipients As New Recipients()
        Friend Property Folder As MAPIFolder
        Private SavedPath As String

        Public Function Move(destFldr As MAPIFolder) As Object
            Folder = destFldr
            Return Me
        End Function

        Private Function Text() As String
            Return "To: " & String.Join("; ", If([To] Is Nothing, Recipients, Recipients.Prepend([To]))) & vbCrLf &
                "Subject: " & Subject & vbCrLf & vbCrLf & HTMLBody
        End Function

        Public Sub Save()
            Directory.CreateDirectory(Folder.Path)
            If SavedPath Is Nothing Then SavedPath = System.IO.Path.Combine(Folder.Path, DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff") & ".txt")
            File.WriteAllText(SavedPath, Text())
        End Sub

        Public Sub Display()
            Dim view As New Form With {.Text = Subject, .Width = 640, .Height = 480}
            view.Controls.Add(New TextBox With {.Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = Text()})
            view.Show()
        End Sub
    End Class
End Namespace
