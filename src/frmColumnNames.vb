Imports System.Data.OleDb
''' <summary>
''' Edits the fifteen column captions kept in the columnnames table. Load copies column1 to column15
''' into txtcol1 to txtcol15, and Save writes all fifteen boxes back in one update. Both go through
''' the shared connection con and show any failure, with its stack trace, in a message box.
''' </summary>
Public Class frmColumnNames

    Private Sub frmColumnNames_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            com = New OleDbCommand("select * from columnnames", con)
            dr = com.ExecuteReader
            ' Only the first row is read; an empty table leaves the boxes as they are.
            If dr.Read Then
                For i As Integer = 1 To 15
                    Controls("txtcol" & i).Text = dr("column" & i).ToString
                Next
            End If
            dr.Close()
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub cmdsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdsave.Click
        Try
            ' The values bind by position: column1 first, column15 last.
            com = New OleDbCommand("update columnnames set column1=?,column2=?,column3=?,column4=?,column5=?,column6=?,column7=?,column8=?," & _
                                   "column9=?,column10=?,column11=?,column12=?,column13=?,column14=?,column15=? ", con)
            For i As Integer = 1 To 15
                com.Parameters.AddWithValue("?", Controls("txtcol" & i).Text)
            Next
            ' With no WHERE clause, the update writes the same names into every row of
            ' columnnames.
            com.ExecuteNonQuery()
            MsgBox("Record Updated", MsgBoxStyle.OkOnly, "Update Record")
        Catch ex As Exception
            MsgBox(ex.Message + ex.StackTrace, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclose.Click
        Me.Close()
    End Sub
End Class
