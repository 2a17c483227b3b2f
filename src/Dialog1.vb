''' <summary>
''' Takes a registration key. OK stores it in the common application-data registry and marks the
''' user registered only when Licence.Check accepts it; otherwise it warns and the dialog stays
''' open. Any close, by OK, Cancel or the window itself, runs FormClosed, which refreshes and shows
''' frmMain.
''' </summary>
Public Class Dialog1

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The key is handed to the vendor's licence check; only a key it accepts is stored.
        If Licence.Check(txtkey.Text) Then
            Application.CommonAppDataRegistry.SetValue("RegistrationKey", txtkey.Text)
            isRegisteredUser = True
            MsgBox("Application Registered.", MsgBoxStyle.OkOnly, "Register")
            Me.Close()
        Else
            MsgBox("Invalid Registration Key.", MsgBoxStyle.Exclamation, "Register")
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub Dialog1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.ShowRegistration()
        frmMain.Show()
    End Sub
End Class
