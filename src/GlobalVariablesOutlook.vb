Imports Microsoft.Office.Interop

Public Class GlobalVariablesOutlook

    'Initial Global NamespaceOBJ , MailItem , MapiForlderOBJ & ApplicationObj
    Public Shared ns As Microsoft.Office.Interop.Outlook.NameSpace = Nothing
    Public Shared item As Microsoft.Office.Interop.Outlook.MailItem = Nothing
    Public Shared containerFolder As Microsoft.Office.Interop.Outlook.MAPIFolder = Nothing
    ''' <summary>
    ''' Created by Frm_Login.OutlookInstalledCheck when Outlook starts.
    ''' </summary>
    Public Shared objOL As Outlook.Application
End Class
