''' <summary>
''' Signs in through an embedded browser, keeping it hidden while it shows the portal's app page. On
''' the first completed load of that page, its sign-in fields are filled from the login form's text
''' boxes and submitted. A later completed load of that page reopens the login form and closes this
''' window.
''' </summary>
Public Class MyspaceWeb

    Dim count As Integer = 0

    Private Sub wbspace_Navigated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles wbspace.Navigated
        If wbspace.Url.ToString = "https://training-portal.example/app/" Then
            wbspace.Visible = False
        End If

        If wbspace.Url.ToString <> "https://training-portal.example/app/" Then
            wbspace.Visible = True
        End If

    End Sub

    Private Sub wbspace_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbspace.DocumentCompleted

        If wbspace.Url.ToString = "https://training-portal.example/app/" And count > 0 Then

            Frm_Login.Show()
            Me.Close()
            Exit Sub
        End If
        ' Incremented on every completed load, so only a first-ever load of the app page gets its
        ' fields filled.
        count += 1
        If wbspace.Url.ToString = "https://training-portal.example/app/" Then
            wbspace.Document.GetElementById("username").SetAttribute("value", Frm_Login.TxtBx_Login.Text)
            wbspace.Document.GetElementById("password").SetAttribute("value", Frm_Login.TxtBx_Pass.Text)
            wbspace.Document.GetElementById("signin_submit").InvokeMember("click")
            Frm_Login.Close()

        End If

    End Sub


End Class
