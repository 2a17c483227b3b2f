''' <summary>
''' Shows and stores the trial end date that Sub Main reads from FutureDate in the common
''' application-data registry. When nothing is stored, Load leaves the picker unchanged.
''' </summary>
Public Class frmDateSetting
    ' The trial ends after this date: Sub Main refuses to start once it has passed.

    Private Sub frmDateSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim saved As String = Application.CommonAppDataRegistry.GetValue("FutureDate")
        If saved <> "" Then
            dtpdate.Value = Date.Parse(saved, Globalization.CultureInfo.InvariantCulture)
        End If
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        ' The yyyy-MM-dd text parses back the same way under the invariant culture, both here on
        ' Load and in Sub Main.
        Application.CommonAppDataRegistry.SetValue("FutureDate", dtpdate.Value.ToString("yyyy-MM-dd"))
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub
End Class
