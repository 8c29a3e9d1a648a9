Module GlobalVariables
    ''' <summary>
    ''' The administrator whose clients this program serves.
    ''' </summary>
    Public Const globaladmin_id_const As Integer = 2
    ''' <summary>
    ''' The logged administrator (ADMINISTRATEUR column 0); 0 while a client is logged in.
    ''' </summary>
    Public globaladmin_id As Integer
    Public Client_ID As Integer
    Public Student_ID As Integer
    Public AddJet_id As Integer
    Public AddPass_ID As Integer
    Public InvoiceDayCHange As Integer
    Public NumeroFacturePrint As Integer
    Public StandartPrice As Double
    ''' <summary>
    ''' "All" or "Client".
    ''' </summary>
    Public FactureLoad As String
    ''' <summary>
    ''' "SMTP" or "MailTO".
    ''' </summary>
    Public SendType As String
    Public ADP As String
    Public OutlookOK As Integer
End Module
