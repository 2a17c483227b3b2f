' Maintains formula records: the grid lists the formulamaster rows through a shared adapter, and a
' grid click copies the chosen row into the text boxes. Add and Edit unlock the inputs. Save first
' evaluates the formula and then writes formulamaster plus a matching itemdata row in the SQLite
' store, keyed by short name. Delete removes the scriptinfo, formulamaster and itemdata rows. Form
' fields carry state between handlers: context picks insert or update, pos remembers the clicked
' grid row, and result holds the evaluated value used by Save.
Imports System.Data.OleDb
Imports System.Data.SQLite
Public Class frmFormulaItem
    ''' <summary>
    ''' Set to True by checkAlready when the script name already exists; callers must reset it to
    ''' False before the check.
    ''' </summary>
    Private flag As Boolean
    ''' <summary>
    ''' Cleared by CheckFormula when the expression fails, which stops cmdsave_Click from writing
    ''' anything.
    ''' </summary>
    Private ok As Boolean
    ''' <summary>
    ''' Grid row last loaded by a click; the Edit save reads the old short name from this row.
    ''' </summary>
    Private pos As Integer
    ''' <summary>
    ''' context is "Add" or "Edit" and decides whether Save inserts or updates.
    ''' </summary>
    Private context, s, str, filename As String
    Private i, j, k As Integer
    ''' <summary>
    ''' Value from EvaluateFormula, stored as the item's value through Val.
    ''' </summary>
    Private result As Object

    Sub EnableText(ByVal enable As Boolean)
        txtscript.Enabled = enable
        txtshort.Enabled = enable
        txtformula.Enabled = enable
        txtformat.Enabled = enable
        chkactive.Enabled = enable
    End Sub

    ''' <summary>
    ''' True gives browse mode and False gives edit mode, where only Save and Cancel are enabled;
    ''' dgitem_Click reads cmdsave.Enabled to tell the two apart.
    ''' </summary>
    Sub EnableButton(ByVal enable As Boolean)
        cmdadd.Enabled = enable
        cmdedit.Enabled = enable
        cmdsave.Enabled = Not (enable)
        cmddelete.Enabled = enable
        cmdcancel.Enabled = Not (enable)
    End Sub
    Sub ClearText()
        txtscript.Clear()
        txtshort.Clear()
        txtformula.Clear()
        ' Resets the format box to the default number pattern instead of leaving it empty.
        txtformat.Text = "#####.##"
        chkactive.Checked = False
    End Sub

    Private Sub frmFormulaItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The adapter is built once here, and ShowGrid reuses it for every refresh after a
            ' save, delete or cancel.
            da = New OleDbDataAdapter("select * from formulamaster", con)
            ShowGrid()
            Call EnableText(False)
            Call EnableButton(True)
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub ShowGrid()
        Try
            Dim dt As New DataTable
            da.Fill(dt)
            ' Counts the rows actually loaded, so 3 rows show "3 Records".
            lblcount.Text = dt.Rows.Count & " Records"
            dgitem.DataSource = dt
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cmdadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdadd.Click
        context = "Add"
        Call EnableText(True)
        Call EnableButton(False)
        Call ClearText()
        ' New formulas start active, overriding the unchecked state set by ClearText.
        chkactive.Checked = True

        txtscript.Focus()
    End Sub

    Private Sub cmdedit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdedit.Click
        ' An empty script name means no row has been picked from the grid yet.
        If txtscript.Text = "" Then
            Exit Sub
        End If
        context = "Edit"
        EnableText(True)
        Call EnableButton(False)
        ' The script name is locked because the update finds the row by it.
        txtscript.Enabled = False
        txtshort.Focus()
    End Sub

    Private Sub txtscript_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtscript.Validated
        ' Script names are kept in upper case, so the duplicate check and the where clauses
        ' compare the upper-case form.
        txtscript.Text = StrConv(txtscript.Text, VbStrConv.Uppercase)
    End Sub

    Private Sub dgitem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgitem.Click
        ' While a record is being added or edited, grid clicks are ignored so the typed values are
        ' not overwritten.
        If (cmdsave.Enabled = True) Then
            Exit Sub
        Else
            pos = dgitem.CurrentRowIndex
            ' An empty grid has no row to read; a null column reads as empty or unchecked.
            If pos < 0 OrElse pos >= CType(dgitem.DataSource, DataTable).Rows.Count Then Exit Sub
            ' The column indexes assume the table order scriptname, shortname, formula, format,
            ' active, which is also the order the positional insert in cmdsave_Click uses.
            txtscript.Text = dgitem.Item(pos, 0) & ""
            txtshort.Text = dgitem.Item(pos, 1) & ""
            txtformula.Text = dgitem.Item(pos, 2) & ""
            txtformat.Text = dgitem.Item(pos, 3) & ""
            chkactive.Checked = Not IsDBNull(dgitem.Item(pos, 4)) AndAlso dgitem.Item(pos, 4)
        End If
    End Sub

    Private Sub cmddelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddelete.Click
        ' Like Edit, Delete needs a row picked from the grid first.
        If txtscript.Text = "" Then
            Exit Sub
        End If
        Try
            ' Rows in scriptinfo are deleted before the formulamaster row, and the formula's item
            ' with it. The error message treats any failure as a related-record conflict.
            com1 = New OleDbCommand("delete from scriptinfo where scriptname=? ", con)
            com1.Parameters.AddWithValue("?", txtscript.Text)
            com1.ExecuteNonQuery()

            com = New OleDbCommand("delete from formulamaster where scriptname=? ", con)
            com.Parameters.AddWithValue("?", txtscript.Text)
            com.ExecuteNonQuery()
            ' The itemdata row is matched by the short name now in the text box, because that is
            ' the name Add stored it under.
            scom1 = New SQLiteCommand("delete from itemdata where itemname=@shortname", scon)
            scom1.Parameters.AddWithValue("@shortname", txtshort.Text)
            scom1.ExecuteNonQuery()

            MsgBox("Record Deleted", MsgBoxStyle.OkOnly, "Delete Record")
            Call ClearText()
            Call ShowGrid()
        Catch ex As Exception
            MsgBox("Child Table have Records Related to this.First remove records from child table." & vbCrLf & ex.Message, _
                  MsgBoxStyle.OkOnly, "First Remove Data from Child Table")
        End Try
    End Sub

    ''' <summary>
    ''' Any row with the same script name counts as a duplicate; the reader is closed before the
    ''' insert reuses the connection.
    ''' </summary>
    Sub checkAlready()
        com = New OleDbCommand("select * from formulamaster where scriptname=? ", con)
        com.Parameters.AddWithValue("?", txtscript.Text)
        dr = com.ExecuteReader
        If (dr.Read = True) Then
            flag = True
            MsgBox("Record Already Exist.", MsgBoxStyle.OkOnly, "Exist")
        End If
        dr.Close()
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        ' CheckFormula runs before any write, so an expression that fails to evaluate leaves both
        ' stores untouched and the form in edit mode.
        ok = True
        Call CheckFormula()
        If ok Then
            Try
                ' With no script name, nothing is written, but the form still returns to browse
                ' mode below.
                If txtscript.Text <> "" Then
                    If context = "Add" Then
                        flag = False
                        Call checkAlready()
                        ' When the name already exists, only the message is shown and the insert
                        ' is skipped.
                        If flag = False Then
                            ' Five positional values fill every column in table order, so the
                            ' table must keep exactly these five columns.
                            com = New OleDbCommand("insert into formulamaster values (?,?,?,?,? ) ", con)
                            com.Parameters.AddWithValue("?", txtscript.Text)
                            com.Parameters.AddWithValue("?", txtshort.Text)
                            com.Parameters.AddWithValue("?", txtformula.Text)
                            com.Parameters.AddWithValue("?", txtformat.Text)
                            com.Parameters.AddWithValue("?", chkactive.Checked)
                            com.ExecuteNonQuery()
                            ' The value list must have one entry per part_query column: the short
                            ' name, the computed value, then fixed literals. Only Add creates this
                            ' row; Edit renames it and gives it the new value.
                            scom1 = New SQLiteCommand("insert into itemdata(" & part_query & ") values (@shortname," & _
                                                      Val(result) & ",2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2,0,2)", scon)
                            scom1.Parameters.AddWithValue("@shortname", txtshort.Text)
                            scom1.ExecuteNonQuery()
                            MsgBox("Record Saved", MsgBoxStyle.OkOnly, "Insert Record")
                        End If
                    Else
                        com = New OleDbCommand("update formulamaster set shortname=?,formula=?,valueformat=?,active=? where scriptname=? ", con)
                        com.Parameters.AddWithValue("?", txtshort.Text)
                        com.Parameters.AddWithValue("?", txtformula.Text)
                        com.Parameters.AddWithValue("?", txtformat.Text)
                        com.Parameters.AddWithValue("?", chkactive.Checked)
                        com.Parameters.AddWithValue("?", txtscript.Text)
                        com.ExecuteNonQuery()
                        ' The grid row picked for the edit still holds the old short name.
                        scom1 = New SQLiteCommand("update itemdata set itemname=@shortname,value1=@value where itemname=@oldname", scon)
                        scom1.Parameters.AddWithValue("@shortname", txtshort.Text)
                        ' Val takes the leading number of the result's text, so "12.5" stores 12.5
                        ' and text without a leading number stores 0.
                        scom1.Parameters.AddWithValue("@value", CStr(Val(result)))
                        scom1.Parameters.AddWithValue("@oldname", dgitem.Item(pos, 1) & "")
                        scom1.ExecuteNonQuery()

                        MsgBox("Record Updated", MsgBoxStyle.OkOnly, "Update Record")
                    End If
                End If
                ' Runs after an insert, an update or a skipped duplicate, and puts the form back
                ' into browse mode with a refreshed grid.
                Call ClearText()
                Call EnableText(False)
                Call EnableButton(True)
                Call ShowGrid()
            Catch ex As Exception
                MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
            End Try
        End If
    End Sub
    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub

    Private Sub cmdcancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdcancel.Click
        ' Discards unsaved input and reloads the grid, leaving nothing selected.
        Call ClearText()
        Call EnableText(False)
        Call EnableButton(True)
        Call ShowGrid()
        Me.Label2.Focus()
    End Sub

    ''' <summary>
    ''' Evaluates the formula as the extraction does (MainModule.EvaluateFormula). Any failure
    ''' clears ok, which blocks the save.
    ''' </summary>
    Private Sub CheckFormula()
        Try
            ' The format box is passed along with the formula, so a bad pattern can also block the
            ' save.
            result = EvaluateFormula(txtformula.Text, txtformat.Text, scon)
            ok = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error in Expression")
            ok = False
        End Try
    End Sub

    Private Sub txtformula_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtformula.Validated
    End Sub
End Class
