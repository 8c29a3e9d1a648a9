Imports MySqlConnector

''' <summary>
''' The test database: the one the program uses, emptied before each test.
''' </summary>
Public NotInheritable Class Db
    Public Shared ReadOnly Property ConnectionString As String = If(Environment.GetEnvironmentVariable("TELRIRIA_DB"), Devart.Data.MySql.MySqlConnection.DefaultDatabase)

    ''' <summary>
    ''' Runs SQL with @p0, @p1... taking the values in order.
    ''' </summary>
    Public Shared Function Exec(sql As String, ParamArray values As Object()) As Integer
        Using conn As New MySqlConnection(ConnectionString), cmd As New MySqlCommand(sql, conn)
            conn.Open()
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Public Shared Function Rows(sql As String, ParamArray values As Object()) As DataRowCollection
        Using conn As New MySqlConnection(ConnectionString), cmd As New MySqlCommand(sql, conn)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable()
            Call New MySqlDataAdapter(cmd).Fill(table)
            Return table.Rows
        End Using
    End Function

    ''' <summary>
    ''' Empties every table and adds administrator 2 (login telriria, password secret), the
    ''' organisation row that client credentials are read from, the build's version and a base price.
    ''' </summary>
    Public Shared Sub Reset()
        For Each table In {"ADMINISTRATEUR", "Version", "Start_Price", "Client_login", "Client_Price", "Client_Jet", "Facture_Admin",
                           "Client_InvoiceDay", "Students_Datas", "Stdnts_progress", "Stdnts_SentLogin", "Stdnts_videotime"}
            Exec("DELETE FROM " & table)
        Next
        Exec("INSERT INTO ADMINISTRATEUR VALUES (2,'telriria','secret','Martin','Claire','TELRIRIA TRAINING','1 rue de la Formation','75001','Paris','contact@telriria.example','01 23 45 67 89')," &
             "(1,'ADMIN_LOGIN','ADMIN_PASSWORD','Martin','Claire','TELRIRIA TRAINING','1 rue de la Formation','75001','Paris','contact@telriria.example','01 23 45 67 89')")
        Exec("INSERT INTO Version VALUES (@p0, 2)", Diagnostics.FileVersionInfo.GetVersionInfo(GetType(TELRIRIA.Frm_Login).Assembly.Location).FileVersion)
        Exec("INSERT INTO Start_Price VALUES (2, '10')")
    End Sub

    ''' <summary>
    ''' A client of administrator 2, with its standard-price row.
    ''' </summary>
    Public Shared Sub AddClient(id As Integer, compagny As String, Optional oneShot As String = "", Optional validation As String = "Oui",
                                Optional max As Integer = 0, Optional login As String = "", Optional password As String = "", Optional modif As String = "")
        Exec("INSERT INTO Client_login VALUES (2, @p0, @p1, @p2, @p3, 'Lyon', '69001', '2 place Bellecour', @p4, '04 00 00 00 00', @p5, @p6, 1000, @p7, @p8, @p9)",
             id, login, password, compagny, "Contact " & id, "client" & id & "@example.org", max, oneShot, validation, modif)
        Exec("INSERT INTO Client_Price VALUES (2, @p0, @p1, '10', '2026-01-01')", id, compagny)
    End Sub
End Class
