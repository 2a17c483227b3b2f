<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmColumnNames
    Inherits System.Windows.Forms.Form
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtcol1 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtcol2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtcol3 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtcol4 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtcol5 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtcol6 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtcol7 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtcol8 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtcol9 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtcol10 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtcol11 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtcol12 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.txtcol13 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtcol14 = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtcol15 = New System.Windows.Forms.TextBox
        Me.cmdsave = New System.Windows.Forms.Button
        Me.cmdclose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Name = "Label1"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Text = "Column 1:"
        '
        'txtcol1
        '
        Me.txtcol1.Name = "txtcol1"
        Me.txtcol1.Location = New System.Drawing.Point(90, 12)
        Me.txtcol1.Size = New System.Drawing.Size(180, 20)
        '
        'Label2
        '
        Me.Label2.Name = "Label2"
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 41)
        Me.Label2.Text = "Column 2:"
        '
        'txtcol2
        '
        Me.txtcol2.Name = "txtcol2"
        Me.txtcol2.Location = New System.Drawing.Point(90, 38)
        Me.txtcol2.Size = New System.Drawing.Size(180, 20)
        '
        'Label3
        '
        Me.Label3.Name = "Label3"
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 67)
        Me.Label3.Text = "Column 3:"
        '
        'txtcol3
        '
        Me.txtcol3.Name = "txtcol3"
        Me.txtcol3.Location = New System.Drawing.Point(90, 64)
        Me.txtcol3.Size = New System.Drawing.Size(180, 20)
        '
        'Label4
        '
        Me.Label4.Name = "Label4"
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 93)
        Me.Label4.Text = "Column 4:"
        '
        'txtcol4
        '
        Me.txtcol4.Name = "txtcol4"
        Me.txtcol4.Location = New System.Drawing.Point(90, 90)
        Me.txtcol4.Size = New System.Drawing.Size(180, 20)
        '
        'Label5
        '
        Me.Label5.Name = "Label5"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 119)
        Me.Label5.Text = "Column 5:"
        '
        'txtcol5
        '
        Me.txtcol5.Name = "txtcol5"
        Me.txtcol5.Location = New System.Drawing.Point(90, 116)
        Me.txtcol5.Size = New System.Drawing.Size(180, 20)
        '
        'Label6
        '
        Me.Label6.Name = "Label6"
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 145)
        Me.Label6.Text = "Column 6:"
        '
        'txtcol6
        '
        Me.txtcol6.Name = "txtcol6"
        Me.txtcol6.Location = New System.Drawing.Point(90, 142)
        Me.txtcol6.Size = New System.Drawing.Size(180, 20)
        '
        'Label7
        '
        Me.Label7.Name = "Label7"
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 171)
        Me.Label7.Text = "Column 7:"
        '
        'txtcol7
        '
        Me.txtcol7.Name = "txtcol7"
        Me.txtcol7.Location = New System.Drawing.Point(90, 168)
        Me.txtcol7.Size = New System.Drawing.Size(180, 20)
        '
        'Label8
        '
        Me.Label8.Name = "Label8"
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 197)
        Me.Label8.Text = "Column 8:"
        '
        'txtcol8
        '
        Me.txtcol8.Name = "txtcol8"
        Me.txtcol8.Location = New System.Drawing.Point(90, 194)
        Me.txtcol8.Size = New System.Drawing.Size(180, 20)
        '
        'Label9
        '
        Me.Label9.Name = "Label9"
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 223)
        Me.Label9.Text = "Column 9:"
        '
        'txtcol9
        '
        Me.txtcol9.Name = "txtcol9"
        Me.txtcol9.Location = New System.Drawing.Point(90, 220)
        Me.txtcol9.Size = New System.Drawing.Size(180, 20)
        '
        'Label10
        '
        Me.Label10.Name = "Label10"
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 249)
        Me.Label10.Text = "Column 10:"
        '
        'txtcol10
        '
        Me.txtcol10.Name = "txtcol10"
        Me.txtcol10.Location = New System.Drawing.Point(90, 246)
        Me.txtcol10.Size = New System.Drawing.Size(180, 20)
        '
        'Label11
        '
        Me.Label11.Name = "Label11"
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 275)
        Me.Label11.Text = "Column 11:"
        '
        'txtcol11
        '
        Me.txtcol11.Name = "txtcol11"
        Me.txtcol11.Location = New System.Drawing.Point(90, 272)
        Me.txtcol11.Size = New System.Drawing.Size(180, 20)
        '
        'Label12
        '
        Me.Label12.Name = "Label12"
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 301)
        Me.Label12.Text = "Column 12:"
        '
        'txtcol12
        '
        Me.txtcol12.Name = "txtcol12"
        Me.txtcol12.Location = New System.Drawing.Point(90, 298)
        Me.txtcol12.Size = New System.Drawing.Size(180, 20)
        '
        'Label13
        '
        Me.Label13.Name = "Label13"
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 327)
        Me.Label13.Text = "Column 13:"
        '
        'txtcol13
        '
        Me.txtcol13.Name = "txtcol13"
        Me.txtcol13.Location = New System.Drawing.Point(90, 324)
        Me.txtcol13.Size = New System.Drawing.Size(180, 20)
        '
        'Label14
        '
        Me.Label14.Name = "Label14"
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 353)
        Me.Label14.Text = "Column 14:"
        '
        'txtcol14
        '
        Me.txtcol14.Name = "txtcol14"
        Me.txtcol14.Location = New System.Drawing.Point(90, 350)
        Me.txtcol14.Size = New System.Drawing.Size(180, 20)
        '
        'Label15
        '
        Me.Label15.Name = "Label15"
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(12, 379)
        Me.Label15.Text = "Column 15:"
        '
        'txtcol15
        '
        Me.txtcol15.Name = "txtcol15"
        Me.txtcol15.Location = New System.Drawing.Point(90, 376)
        Me.txtcol15.Size = New System.Drawing.Size(180, 20)
        '
        'cmdsave
        '
        Me.cmdsave.Name = "cmdsave"
        Me.cmdsave.Location = New System.Drawing.Point(90, 404)
        Me.cmdsave.Size = New System.Drawing.Size(75, 23)
        Me.cmdsave.Text = "Save"
        Me.cmdsave.UseVisualStyleBackColor = True
        '
        'cmdclose
        '
        Me.cmdclose.Name = "cmdclose"
        Me.cmdclose.Location = New System.Drawing.Point(195, 404)
        Me.cmdclose.Size = New System.Drawing.Size(75, 23)
        Me.cmdclose.Text = "Close"
        Me.cmdclose.UseVisualStyleBackColor = True
        '
        'frmColumnNames
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SeaShell
        Me.ClientSize = New System.Drawing.Size(290, 440)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtcol1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtcol2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtcol3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtcol4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtcol5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtcol6)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtcol7)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtcol8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtcol9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtcol10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtcol11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtcol12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtcol13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtcol14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtcol15)
        Me.Controls.Add(Me.cmdsave)
        Me.Controls.Add(Me.cmdclose)
        Me.Name = "frmColumnNames"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Column Names"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtcol1 As System.Windows.Forms.TextBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtcol2 As System.Windows.Forms.TextBox
    Private WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtcol3 As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtcol4 As System.Windows.Forms.TextBox
    Private WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtcol5 As System.Windows.Forms.TextBox
    Private WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtcol6 As System.Windows.Forms.TextBox
    Private WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtcol7 As System.Windows.Forms.TextBox
    Private WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtcol8 As System.Windows.Forms.TextBox
    Private WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtcol9 As System.Windows.Forms.TextBox
    Private WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtcol10 As System.Windows.Forms.TextBox
    Private WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtcol11 As System.Windows.Forms.TextBox
    Private WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtcol12 As System.Windows.Forms.TextBox
    Private WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtcol13 As System.Windows.Forms.TextBox
    Private WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtcol14 As System.Windows.Forms.TextBox
    Private WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtcol15 As System.Windows.Forms.TextBox
    Friend WithEvents cmdsave As System.Windows.Forms.Button
    Friend WithEvents cmdclose As System.Windows.Forms.Button
End Class
