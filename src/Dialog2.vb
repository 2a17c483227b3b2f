''' <summary>
''' Unregisters the program: OK deletes the stored RegistrationKey (no error if it is absent) and
''' clears isRegisteredUser, while Cancel changes nothing. Either way FormClosed refreshes and shows
''' frmMain.
''' </summary>
Public Class Dialog2

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Application.CommonAppDataRegistry.DeleteValue("RegistrationKey", False)
        isRegisteredUser = False
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.Close()
    End Sub

    Private Sub Dialog2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        frmMain.ShowRegistration()
        frmMain.Show()
    End Sub
End Class
