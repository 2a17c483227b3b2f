' Maintains the scriptmaster table from one form: a grid lists its rows ordered by script name,
' and two text boxes plus two check boxes edit one row at a time. Load builds the shared adapter,
' and ShowGrid refills the grid from it after each change. Clicking a grid row copies that row
' into the inputs, but only while Save is disabled. Add or Edit unlocks the inputs and records the
' mode in context; Save then inserts after a duplicate check or updates by script name. Save and
' Cancel both return the form to browse state.
Imports System.Data.OleDb
Public Class frmScript
    Dim flag As Boolean
    Dim pos As Integer
    Dim context, s, str, filename As String
    Dim i, j, k As Integer
    ''' <summary>
    ''' Locks or unlocks all four inputs together; Edit unlocks them and then relocks the script
    ''' name box, because that name is the key the update matches on.
    ''' </summary>
    Sub EnableText(ByVal enable As Boolean)
        txtscript.Enabled = enable
        txtshort.Enabled = enable
        chkactive.Enabled = enable
        chkexp.Enabled = enable
    End Sub
    ''' <summary>
    ''' Save and Cancel always take the opposite state of Add, Edit and Delete, so True means
    ''' browsing and False means adding or editing.
    ''' </summary>
    Sub EnableButton(ByVal enable As Boolean)
        cmdadd.Enabled = enable
        cmdedit.Enabled = enable
        cmdsave.Enabled = Not enable
        cmddelete.Enabled = enable
        cmdcancel.Enabled = Not enable
    End Sub
    Sub ClearText()
        txtscript.Clear()
        txtshort.Clear()
        chkactive.Checked = False
        chkexp.Checked = False
    End Sub
    Private Sub frmScript_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The adapter is kept in a shared variable and reused by every later ShowGrid call, so
            ' it must be set before any refresh.
            da = New OleDbDataAdapter("select * from scriptmaster order by scriptname", con)
            ShowGrid()
            EnableText(False)
            EnableButton(True)
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
    Private Sub ShowGrid()
        Try
            Dim dt As New DataTable
            ' A new table is filled on each call and replaces the grid's source, so rows are never
            ' merged into the old ones.
            da.Fill(dt)
            lblcount.Text = dt.Rows.Count & " Records"
            dgscript.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        context = "Add"
        EnableText(True)
        EnableButton(False)
        ClearText()
        ' New scripts start as active by default.
        chkactive.Checked = True
        txtscript.Focus()
    End Sub


    Private Sub cmdedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdedit.Click
        ' An empty script name means no row has been picked, so Edit does nothing.
        If txtscript.Text <> "" Then
            context = "Edit"
            EnableText(True)
            EnableButton(False)
            txtscript.Enabled = False
            txtshort.Focus()
        End If
    End Sub

    Private Sub txtscript_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtscript.Validated
        ' Script names are stored in uppercase; the conversion runs when focus leaves the box, so
        ' the name is converted before Save reads it.
        txtscript.Text = StrConv(txtscript.Text, VbStrConv.Uppercase)
    End Sub
    Private Sub dgscript_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgscript.Click
        ' Rows are copied only in browse state, so clicking the grid while adding or editing
        ' cannot overwrite the inputs.
        If cmdsave.Enabled = False Then
            pos = dgscript.CurrentRowIndex
            ' An empty grid has no row to read; a null column reads as empty or unchecked.
            If pos < 0 OrElse pos >= CType(dgscript.DataSource, DataTable).Rows.Count Then Exit Sub
            ' Columns are read by position: 0 is the script name, 1 the short name, 2 active and 3
            ' the expiry flag, which matches the insert's value order.
            txtscript.Text = dgscript.Item(pos, 0) & ""
            txtshort.Text = dgscript.Item(pos, 1) & ""
            chkactive.Checked = Not IsDBNull(dgscript.Item(pos, 2)) AndAlso dgscript.Item(pos, 2)
            chkexp.Checked = Not IsDBNull(dgscript.Item(pos, 3)) AndAlso dgscript.Item(pos, 3)
        End If
    End Sub

    Private Sub cmddelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelete.Click
        ' Like Edit, Delete needs a row picked from the grid first.
        If txtscript.Text = "" Then
            Exit Sub
        End If
        Try
            ' Rows are removed by script name, first from scriptmaster and then from scriptinfo;
            ' an exception in either step is reported with the child-table message.
            com = New OleDbCommand("delete from scriptmaster where scriptname=? ", con)
            com.Parameters.AddWithValue("?", txtscript.Text)
            com.ExecuteNonQuery()
            com = New OleDbCommand("delete from scriptinfo where scriptname=? ", con)
            com.Parameters.AddWithValue("?", txtscript.Text)
            com.ExecuteNonQuery()
            MsgBox("Record Deleted", MsgBoxStyle.OkOnly, "Delete Record")
            ClearText()
            ShowGrid()
        Catch ex As Exception
            MsgBox("Child Table have Records Related to this.First remove records from child table." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "First Remove Data from Child Table")
        End Try
    End Sub
    ''' <summary>
    ''' Sets flag only when a row matches and never clears it, so callers reset flag to False first,
    ''' as Save does.
    ''' </summary>
    Sub checkAlready()
        com = New OleDbCommand("select * from scriptmaster where scriptname=? ", con)
        com.Parameters.AddWithValue("?", txtscript.Text)
        dr = com.ExecuteReader
        If dr.Read Then
            flag = True
            MsgBox("Record Already Exist.", MsgBoxStyle.OkOnly, "Exist")
        End If
        dr.Close()
    End Sub
    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        Try
            ' With an empty script name nothing is written, but the form is still reset below.
            If txtscript.Text <> "" Then
                If context = "Add" Then
                    flag = False
                    checkAlready()
                    If flag = False Then
                        ' The insert lists no columns, so the four values must follow the table's
                        ' column order.
                        com = New OleDbCommand("insert into scriptmaster values (?,?,?,? ) ", con)
                        com.Parameters.AddWithValue("?", txtscript.Text)
                        com.Parameters.AddWithValue("?", txtshort.Text)
                        com.Parameters.AddWithValue("?", chkactive.Checked)
                        com.Parameters.AddWithValue("?", chkexp.Checked)
                        com.ExecuteNonQuery()
                        MsgBox("Record Saved", MsgBoxStyle.OkOnly, "Insert Record")
                    End If
                Else
                    ' Any context other than Add is treated as an edit. OleDb parameters are
                    ' positional, so scriptname must be added last to match the where clause.
                    com = New OleDbCommand("update scriptmaster set shortname=?,active=?,Useexpiry=? where scriptname=? ", con)
                    com.Parameters.AddWithValue("?", txtshort.Text)
                    com.Parameters.AddWithValue("?", chkactive.Checked)
                    com.Parameters.AddWithValue("?", chkexp.Checked)
                    com.Parameters.AddWithValue("?", txtscript.Text)
                    com.ExecuteNonQuery()
                    MsgBox("Record Updated", MsgBoxStyle.OkOnly, "Update Record")
                End If
            End If
            ClearText()
            EnableText(False)
            EnableButton(True)
            ShowGrid()
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        ClearText()
        EnableText(False)
        EnableButton(True)
        ShowGrid()
        label1.Focus()
    End Sub
End Class
