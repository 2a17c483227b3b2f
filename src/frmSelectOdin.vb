''' <summary>
''' Lets the user pick "Diet" or "Client" and enter a title. On load it restores the saved choice
''' from the common application-data registry key. OK sets the shared W_PARA and Title values,
''' writes both choices back to the registry, then closes.
''' </summary>
Public Class frmSelectOdin

    Dim Odin As String

    Private Sub cmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdok.Click
        If rbdiet.Checked = True Then
            W_PARA = 33259
            Odin = "Diet"
        Else
            W_PARA = 33442
            Odin = "Client"
        End If
        Title = txttitle.Text
        Application.CommonAppDataRegistry.SetValue("Odin", Odin)
        Application.CommonAppDataRegistry.SetValue("Title", txttitle.Text)
        Me.Close()
    End Sub

    Private Sub frmSelectOdin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Odin = CStr(Application.CommonAppDataRegistry.GetValue("Odin"))
            txttitle.Text = CStr(Application.CommonAppDataRegistry.GetValue("Title"))
            If Odin = "Diet" Then
                rbdiet.Checked = True
            ElseIf Odin = "Client" Then
                rbclient.Checked = True
            Else
                rbdiet.Checked = True
            End If
        Catch Exp As Exception
            ' If reading the registry fails, the form falls back to Diet, the same default used
            ' for any unrecognised stored value.
            rbdiet.Checked = True
        End Try
    End Sub
End Class
