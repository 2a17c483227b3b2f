''' <summary>
''' Edits how numbers are displayed: number mode, or month mode with a separator. Panel2 holds the
''' month-mode controls and is shown only while month mode is selected, which both Load and
''' rdomonth_CheckedChanged enforce. Save persists the choices to the common application-data
''' registry and pushes them into MainModule. Close discards unsaved edits.
''' </summary>
Public Class frmSetting

    Dim NumberSystem As Boolean
    Dim Sep As String

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub frmSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' If the value is missing, CBool gives False, so month mode is the default.
        NumberSystem = CBool(Application.CommonAppDataRegistry.GetValue("NumberSystem"))
        Sep = CStr(Application.CommonAppDataRegistry.GetValue("Separator"))
        ' Panel2 is hidden first so that only the month branch below shows it.
        Panel2.Hide()
        ' The separator is shown in either mode, so Save keeps it for month mode.
        txtsep.Text = Sep
        If NumberSystem = True Then
            rdonumber.Checked = True
        Else
            rdomonth.Checked = True
            Panel2.Show()
        End If

    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click

        If rdonumber.Checked = True Then
            NumberSystem = True
        Else
            NumberSystem = False
        End If

        Application.CommonAppDataRegistry.SetValue("NumberSystem", NumberSystem)
        Application.CommonAppDataRegistry.SetValue("Separator", txtsep.Text)
        ' MainModule is updated too, so the rest of the program uses the new setting at once,
        ' without reading the registry again.
        MainModule.NumberSystem = NumberSystem
        MainModule.Sep = txtsep.Text
    End Sub

    Private Sub rdomonth_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdomonth.CheckedChanged
        If rdomonth.Checked = True Then
            Panel2.Show()
        Else
            Panel2.Hide()
        End If
    End Sub

End Class
