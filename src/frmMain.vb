Imports System.IO
Imports System.Text
Imports System.Data.OleDb
Imports System.Data.SQLite

Partial Public Class frmMain
    Dim i As Integer
    Dim flag As Boolean
    Dim tda As OleDbDataAdapter
    Dim error_mes As String
    Dim colstr As String
    Dim o As Object
    Dim lhWndP As IntPtr
    Dim hWnd1 As IntPtr
    Dim len As Integer
    Dim chldwnds() As IntPtr

    Private Sub cmdclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CloseApplication()
    End Sub
    Private Sub CloseApplication()
        Try
            ' Settings are saved before the prompt, so they are written even when the user answers
            ' No.
            SaveToFile()
            If MessageBox.Show("Are You Sure Want To Quit From This Application ?", "Odin Postdata on Server", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
            gFlag = True
            C_Extract = Nothing
            C_Post = Nothing
            Me.Close()
            Application.Exit()
            Application.ExitThread()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Error")
        End Try
    End Sub
    Private Sub FillColumns()
        chklstcols.Items.Clear()
        com = New OleDbCommand("select * from columnnames", con)
        dr = com.ExecuteReader
        While dr.Read()
            If Not dr("column1").ToString = "" Then
                chklstcols.Items.Add(dr("column1"))
                NoCols = 2
            End If
            If Not dr("column2").ToString = "" Then
                chklstcols.Items.Add(dr("column2"))
                NoCols = 4
            End If
            If Not dr("column3").ToString = "" Then
                chklstcols.Items.Add(dr("column3"))
                NoCols = 6
            End If
            If Not dr("column4").ToString = "" Then
                chklstcols.Items.Add(dr("column4"))
                NoCols = 8
            End If
            If Not dr("column5").ToString = "" Then
                chklstcols.Items.Add(dr("column5"))
                NoCols = 10
            End If
            If Not dr("column6").ToString = "" Then
                chklstcols.Items.Add(dr("column6"))
                NoCols = 12
            End If
            If Not dr("column7").ToString = "" Then
                chklstcols.Items.Add(dr("column7"))
                NoCols = 14
            End If
            If Not dr("column8").ToString = "" Then
                chklstcols.Items.Add(dr("column8"))
                NoCols = 16
            End If
            If Not dr("column9").ToString = "" Then
                chklstcols.Items.Add(dr("column9"))
                NoCols = 18
            End If
            If Not dr("column10").ToString = "" Then
                chklstcols.Items.Add(dr("column10"))
                NoCols = 20
            End If
            If Not dr("column11").ToString = "" Then
                chklstcols.Items.Add(dr("column11"))
                NoCols = 22
            End If
            If Not dr("column12").ToString = "" Then
                chklstcols.Items.Add(dr("column12"))
                NoCols = 24
            End If
            If Not dr("column13").ToString = "" Then
                chklstcols.Items.Add(dr("column13"))
                NoCols = 26
            End If
            If Not dr("column14").ToString = "" Then
                chklstcols.Items.Add(dr("column14"))
                NoCols = 28
            End If
            If Not dr("column15").ToString = "" Then
                chklstcols.Items.Add(dr("column15"))
                NoCols = 30
            End If
        End While
        dr.Close()
        ' NoCols comes from the last non-empty column, not from a count: if only column5 is filled
        ' it is 10, then 11 after this line.
        NoCols = NoCols + 1

    End Sub
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Every activation rebuilds the list, so that it follows Column Names, and clears its check
        ' marks; the marks it had come back by name, quoted as in colstr.
        Dim checkedNow As String = ""
        For Each o In chklstcols.CheckedItems
            checkedNow = checkedNow & "'" & o & "'"
        Next
        FillColumns()
        If checkedNow <> "" Then
            For i = 0 To chklstcols.Items.Count - 1
                If checkedNow.Contains("'" & chklstcols.Items(i) & "'") = True Then
                    chklstcols.SetItemChecked(i, True)
                End If
            Next
        End If
    End Sub
    ''' <summary>Shows Register or UnRegister as isRegisteredUser says.</summary>
    Friend Sub ShowRegistration()
        ' register Show or Unregister
        If isRegisteredUser = True Then
            mnuregister.Visible = False
            mnuunregister.Visible = True
        Else
            mnuregister.Visible = True
            mnuunregister.Visible = False
        End If
    End Sub
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' To enable or disable button 
        cmdstopextract.Enabled = False
        cmdconnect.Enabled = False
        cmddisconnect.Enabled = False
        cmdstartpost.Enabled = False
        cmdstoppost.Enabled = False
        ShowRegistration()
        flag = False
        ' Database connection
        Connect()
        ' Fill column names from the database
        FillColumns()

        RestoreFromFile()
        If Not IsNumeric(txtodindelay.Text) Then
            ' With no saved delay, or one that is no number, the refresh rate defaults to 10
            ' seconds, that is 10000 ms.
            txtodindelay.Text = 10
        End If
        ' Seconds become milliseconds, e.g. 2.5 gives 2500.
        gDelay = CDbl(txtodindelay.Text) * 1000
        If Not gDelay = 0 Then
            Timer1.Interval = gDelay
        Else
            ' A Timer interval must be greater than zero, so a delay of 0 is run as 1 ms.
            Timer1.Interval = 1
        End If
        If Not gDelay = 0 Then
            Timer2.Interval = gDelay
        Else
            Timer2.Interval = 1
        End If

        i = 0
        GlobalText = " "
        ' Capture program name that selected in user friendly form
        ' And according that particular odin software key will be capture
        Dim ProgramName As String = Application.CommonAppDataRegistry.GetValue("Odin")
        Title = Application.CommonAppDataRegistry.GetValue("Title")
        ' The default title is written back because FindHandlesAndDisplayWindows reads it from the
        ' registry, not from this variable.
        If Title = "" Then
            Title = "Speed Pro"
            Application.CommonAppDataRegistry.SetValue("Title", Title)
        End If
        ' Capture current odin software key
        If ProgramName = "Diet" Then
            W_PARA = &H81EB
        ElseIf ProgramName = "Client" Then
            W_PARA = &H82A2
        Else
            ' With no stored program choice W_PARA is left unset, so the user is asked to pick
            ' one.
            SelOdin = New frmSelectOdin
            SelOdin.Show()
        End If

        NumberSystem = Application.CommonAppDataRegistry.GetValue("NumberSystem")
        Sep = Application.CommonAppDataRegistry.GetValue("Separator")
    End Sub

    Private Sub FindHandlesAndDisplayWindows()
        ' Both timers stop while the list and handle array are rebuilt; if the terminal is not
        ' found they stay stopped.
        Timer1.Stop()
        Timer2.Stop()
        chklstmwatch.Items.Clear()
        If GetHandleFromPartialCaption(lhWndP, Application.CommonAppDataRegistry.GetValue("Title")) Then
            ' get a handle to the Mdiclient window for the parent window
            hWnd1 = IntPtr.Zero
            ' The market watch windows are children of the terminal's MDIClient window, not of the
            ' main window itself.
            hWnd1 = FindWindowEx(lhWndP, hWnd1, "MDIClient", "")
            chldwnds = GetWindows(hWnd1)
        Else
            ' if the handle from caption returns a null handle, exit
            MsgBox("Application not found!", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Timer1.Start()
        Timer2.Start()
    End Sub
    Private Function GetHandleFromPartialCaption(ByRef lWnd As Long, ByVal sCaption As String) As Boolean
        '// Returns:        
        '   // True if found, False if not.
        '    
        '   // Parameters:
        '           // lWnd - Long value returnedd by ref - will contain the found window's handle
        '
        '           // sCaption - String value holding the partial caption for which the API call
        '           //           will search.
        '
        GetHandleFromPartialCaption = False
        ' This walks all top-level windows and takes the first whose caption contains sCaption.
        lhWndP = FindWindow(vbNullString, vbNullString)    ' PARENT WINDOW
        While lhWndP <> 0
            len = SendMessage(lhWndP, WM_GETTEXTLENGTH, 0&, 0&)
            If len > 0 Then
                ' WM_GETTEXTLENGTH leaves out the terminating null, so one more character is
                ' allowed for the buffer.
                len = len + 1
                Dim sBuffer As StringBuilder = New StringBuilder(len)
                SendMessage(lhWndP, WM_GETTEXT, len, sBuffer)
                If InStr(1, sBuffer.ToString, sCaption) > 0 Then
                    'It is found....
                    GetHandleFromPartialCaption = True
                    lWnd = lhWndP
                    Exit While
                End If
            End If
            lhWndP = GetWindow(lhWndP, GW_HWNDNEXT)
        End While
    End Function

    Public Function GetWindows(ByVal ParentWindowHandle As IntPtr) As IntPtr()

        ' Holds child handles in slots 0 to 10, one slot per listed child window; it grows past
        ' eleven.
        Dim wndChildren(10) As IntPtr
        Dim wndTemp As IntPtr
        i = 0

        wndTemp = GetWindow(ParentWindowHandle, GW_CHILD)

        While wndTemp.Equals(IntPtr.Zero) = False

            'Getting length of Window title of current window..........
            len = SendMessage(wndTemp, WM_GETTEXTLENGTH, 0&, 0&)
            If len > 0 Then
                'Accessing each child window.............
                If i > UBound(wndChildren) Then ReDim Preserve wndChildren(i)
                wndChildren(i) = FindWindowEx(wndTemp, wndChildren(i), "SysListView32", "")

                len = len + 1
                Dim sBuffer As StringBuilder = New StringBuilder(len)
                SendMessage(wndTemp, WM_GETTEXT, len, sBuffer)
                ' ReadData indexes chldwnds by the position of a checked list entry, so a child
                ' takes a slot only when its caption is listed here.
                chklstmwatch.Items.Add(sBuffer.ToString)
                i = i + 1

            End If

            wndTemp = GetWindow(wndTemp, GW_HWNDNEXT)  'Getting Next window..............

        End While
        GetWindows = wndChildren

    End Function
    Private Sub txtodindelay_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtodindelay.TextChanged

        Application.CommonAppDataRegistry.SetValue("Delay", txtodindelay.Text)
        ' The text is stored in the registry before this check, so non-numeric text is still saved
        ' there.
        If Not IsNumeric(txtodindelay.Text) Then
            Exit Sub
        End If
        gDelay = CDbl(txtodindelay.Text) * 1000
        If Not gDelay = 0 Then
            Timer1.Interval = gDelay
        Else
            Timer1.Interval = 1
        End If
        If Not gDelay = 0 Then
            Timer2.Interval = gDelay
        Else
            Timer2.Interval = 1
        End If
    End Sub

    Private Sub cmbrefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbrefresh.Click
        FindHandlesAndDisplayWindows()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ReadData()
    End Sub
    Function WindowText(ByVal hWnd As IntPtr)
        ' A zero handle is skipped without touching the clipboard.
        If hWnd.Equals(IntPtr.Zero) Then
            WindowText = ""
            Exit Function
        Else
            ' The command makes the list view copy its rows to the clipboard, so the clipboard has
            ' to be read after it and before the next window is asked.
            SendMessage(hWnd, WM_COMMAND, W_PARA, IntPtr.Zero)
            WindowText = Clipboard.GetText()
            SendMessage(hWnd, 775, 0&, IntPtr.Zero)
        End If
    End Function

    Private Sub ReadData()
        Try
            Dim data As String = ""
            ' StrData is rebuilt on each tick by joining the clipboard text of every checked
            ' window, in order of list position; the extraction reads it whole, never half built.
            For Each indexChecked As Object In chklstmwatch.CheckedIndices
                data = data & WindowText(chldwnds(indexChecked))
            Next
            StrData = data
        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace, , "Error")
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim DT = New DataTable
        ' Each tick binds a new DataTable, so the grid shows only the latest fill.
        sda.Fill(DT)
        dgscriptinfo.DataSource = DT
        TextBox1.Text = GlobalTexttest
        TextBox2.Text = global2
        rtbprocess.Text = GlobalText
        ' A disabled Start button means extraction is running; while gCounter stays at 5 or more,
        ' the stop message is put at the top of the log unless it is there already.
        If cmdstartextract.Enabled = False Then
            If gCounter >= 5 AndAlso Not GlobalText.StartsWith("Data Update Stopped thru Odin.") Then
                GlobalText = GlobalText.Insert(0, "Data Update Stopped thru Odin." & Now & vbCrLf)
            End If
        End If
    End Sub

    Private Sub chklstmwatch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chklstmwatch.Click
        MsgBox("Please include following columns to ODIN Market Watch " & vbCrLf & " Symbol ", MsgBoxStyle.OkOnly, "ODIN Column Profile")
    End Sub


    Private Sub cmdstopextract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstopextract.Click
        ' While connected to the server, extraction cannot be stopped until the user disconnects.
        If cmddisconnect.Enabled = True Then
            If cmdconnect.Enabled = False Then
                error_mes = " Disconnect To Server "
            End If
            If error_mes <> "" Then
                MsgBox("Please" & error_mes & "First and then click on Stop Extract", , "Stop Error")
                Exit Sub
            End If
        Else
            Try
                ' gFlag is set before the timers stop and C_Extract is released; releasing C_PostS
                ' ends the posting too.
                gFlag = True
                Timer2.Stop()
                Timer1.Stop()
                txtodindelay.Enabled = True
                cmdstartextract.Enabled = True
                cmdstopextract.Enabled = False
                cmdstartpost.Enabled = False
                cmdstoppost.Enabled = False
                cmdconnect.Enabled = False
                cmddisconnect.Enabled = False
                C_Extract = Nothing
                C_PostS = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub cmdstartextract_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstartextract.Click
        gFlag = False
        gCounter = 0
        txtodindelay.Enabled = False
        cmdstartextract.Enabled = False
        cmdstopextract.Enabled = True
        cmdconnect.Enabled = True
        C_Extract = New Threading.Thread(AddressOf ExtractData)
        C_Extract.IsBackground = True
        C_Extract.Start()
        Timer1.Start()
        Timer2.Start()
    End Sub

    ''' <summary>
    ''' The extraction, on C_Extract until gFlag is set: every refresh interval the rows that
    ''' ReadData gathered in StrData update itemdata, through connections of its own.
    ''' </summary>
    Private Sub ExtractData()
        Dim ocon As New OleDbConnection(MasterConnectionString())
        Dim itemcon As New SQLiteConnection(ItemConnectionString())
        ocon.Open()
        itemcon.Open()
        Dim last As String = ""
        ' A released worker ends even when a new start has cleared gFlag again.
        Do Until gFlag OrElse C_Extract IsNot Threading.Thread.CurrentThread
            Dim data As String = StrData
            GlobalTexttest = data
            ' Passes with no new data are counted; Timer1 reports them from the fifth on.
            If data = "" OrElse data = last Then
                gCounter = gCounter + 1
            Else
                gCounter = 0
                last = data
                ' The grid and the senders see a pass's items all at once.
                Using pass As SQLiteTransaction = itemcon.BeginTransaction()
                    Try
                        UpdateItems(data, ocon, itemcon)
                    Catch ex As Exception
                        GlobalText = GlobalText.Insert(0, ex.Message & vbCrLf)
                    End Try
                    pass.Commit()
                End Using
            End If
            Threading.Thread.Sleep(gDelay)
        Loop
        ocon.Close()
        itemcon.Close()
    End Sub

    ''' <summary>
    ''' Each row is Symbol, then the columns of Column Names. A row whose symbol is an active
    ''' script gives the item named by its short name (with the expiry suffix where the script
    ''' uses it) the checked columns' values; then every active formula is evaluated again.
    ''' </summary>
    Private Sub UpdateItems(ByVal data As String, ByVal ocon As OleDbConnection, ByVal itemcon As SQLiteConnection)
        Dim expiryField As Integer = 0
        Dim cmd As New OleDbCommand("select * from columnnames", ocon)
        Dim reader As OleDbDataReader = cmd.ExecuteReader
        If reader.Read Then
            For n As Integer = 1 To 15
                If reader("column" & n).ToString = "Expiry Date" Then expiryField = n
            Next
        End If
        reader.Close()
        Dim scripts As New DataTable
        Dim adapter As New OleDbDataAdapter("select * from scriptmaster", ocon)
        adapter.Fill(scripts)
        Dim rowsOfScript As New Dictionary(Of String, Integer)
        For Each line As String In data.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim fields() As String = line.Split(vbTab)
            For Each script As DataRow In scripts.Rows
                If script("active") AndAlso script("scriptname").ToString = fields(0).Trim Then
                    Dim itemname As String = script("shortname").ToString
                    If script("Useexpiry") Then
                        If NumberSystem Then
                            rowsOfScript(itemname) = If(rowsOfScript.ContainsKey(itemname), rowsOfScript(itemname), 0) + 1
                            itemname = itemname & rowsOfScript(itemname)
                        ElseIf expiryField > 0 AndAlso expiryField < fields.Length Then
                            itemname = itemname & Sep & System.Text.RegularExpressions.Regex.Match(fields(expiryField), "[A-Za-z]{3}").Value.ToUpper
                        End If
                    End If
                    Dim values As New Dictionary(Of Integer, String)
                    For Each index As Integer In chklstcols.CheckedIndices
                        If index + 1 < fields.Length Then values(index + 1) = fields(index + 1).Trim
                    Next
                    SetItem(itemname, values, itemcon)
                    Exit For
                End If
            Next
        Next
        Dim formulas As New DataTable
        adapter = New OleDbDataAdapter("select * from formulamaster", ocon)
        adapter.Fill(formulas)
        For Each formula As DataRow In formulas.Rows
            If formula("active") Then
                Dim values As New Dictionary(Of Integer, String)
                values(1) = Val(EvaluateFormula(formula("formula"), formula("valueformat"), itemcon))
                SetItem(formula("shortname"), values, itemcon)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Gives an item the values of the column numbers in values, each with its change mark:
    ''' 1 up, 0 down, 2 unchanged. An item met for the first time is inserted, its marks 2.
    ''' </summary>
    Private Sub SetItem(ByVal itemname As String, ByVal values As Dictionary(Of Integer, String), ByVal itemcon As SQLiteConnection)
        Dim cmd As New SQLiteCommand("select " & part_query & " from itemdata where itemname=@itemname", itemcon)
        cmd.Parameters.AddWithValue("@itemname", itemname)
        Dim reader As SQLiteDataReader = cmd.ExecuteReader
        Dim found As Boolean = reader.Read
        Dim old As New Dictionary(Of Integer, Double)
        For Each n As Integer In values.Keys
            old(n) = If(found, Val(reader(2 * n - 1).ToString), Val(values(n)))
        Next
        reader.Close()
        If Not found Then
            cmd = New SQLiteCommand("insert into itemdata(" & part_query & ") values (@itemname" & String.Concat(Enumerable.Repeat(",0,2", 15)) & ")", itemcon)
            cmd.Parameters.AddWithValue("@itemname", itemname)
            cmd.ExecuteNonQuery()
        End If
        For Each n As Integer In values.Keys
            cmd = New SQLiteCommand("update itemdata set value" & n & "=@value,change" & n & "=@change where itemname=@itemname", itemcon)
            cmd.Parameters.AddWithValue("@value", values(n))
            cmd.Parameters.AddWithValue("@change", If(Val(values(n)) > old(n), 1, If(Val(values(n)) < old(n), 0, 2)))
            cmd.Parameters.AddWithValue("@itemname", itemname)
            cmd.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' The items as one text for the server and the web address: for each itemdata row its
    ''' itemname, "=", and its next NoCols - 1 fields joined by ","; the rows joined by "&amp;".
    ''' </summary>
    Private Function ItemsText(ByVal itemcon As SQLiteConnection) As String
        Dim items As New DataTable
        Dim adapter As New SQLiteDataAdapter("select " & part_query & " from itemdata", itemcon)
        adapter.Fill(items)
        Dim rows As New List(Of String)
        For Each row As DataRow In items.Rows
            Dim fields As New List(Of String)
            For n As Integer = 1 To NoCols - 1
                fields.Add(row(n).ToString)
            Next
            rows.Add(row(0) & "=" & String.Join(",", fields))
        Next
        global2 = String.Join("&", rows)
        Return global2
    End Function

    Private Sub cmdconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdconnect.Click
        Dim client As New Net.Sockets.TcpClient
        Try
            client.Connect(txtserverip.Text, CInt(txtport.Text))
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Connect Error")
            Exit Sub
        End Try
        txtserverip.Enabled = False
        txtport.Enabled = False
        cmdconnect.Enabled = False
        cmddisconnect.Enabled = True
        cmdstartpost.Enabled = True
        gPFlag = False
        C_Post = New Threading.Thread(Sub() PostToServer(client))
        C_Post.IsBackground = True
        C_Post.Start()
    End Sub

    ''' <summary>Sends the items as one line every refresh interval until gPFlag is set or C_Post is released, then closes the connection.</summary>
    Private Sub PostToServer(ByVal client As Net.Sockets.TcpClient)
        Dim itemcon As New SQLiteConnection(ItemConnectionString())
        itemcon.Open()
        Try
            Dim writer As New StreamWriter(client.GetStream())
            Do Until gPFlag OrElse C_Post IsNot Threading.Thread.CurrentThread
                writer.WriteLine(ItemsText(itemcon))
                writer.Flush()
                Threading.Thread.Sleep(gDelay)
            Loop
        Catch ex As Exception
            GlobalText = GlobalText.Insert(0, ex.Message & vbCrLf)
        End Try
        client.Close()
        itemcon.Close()
    End Sub

    Private Sub cmdstartpost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstartpost.Click
        txtpostURL.Enabled = False
        txtpostinterval.Enabled = False
        cmdstartpost.Enabled = False
        cmdstoppost.Enabled = True
        gSFlag = False
        Dim url As String = txtpostURL.Text
        Dim interval As Double = Val(txtpostinterval.Text) * 1000
        C_PostS = New Threading.Thread(Sub() PostToURL(url, interval))
        C_PostS.IsBackground = True
        C_PostS.Start()
    End Sub

    ''' <summary>Posts the items to the PostData URL every interval (ms) until gSFlag is set or C_PostS is released.</summary>
    Private Sub PostToURL(ByVal url As String, ByVal interval As Double)
        Dim itemcon As New SQLiteConnection(ItemConnectionString())
        itemcon.Open()
        Do Until gSFlag OrElse C_PostS IsNot Threading.Thread.CurrentThread
            Try
                Using web As New Net.WebClient
                    web.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                    web.UploadString(url, ItemsText(itemcon))
                End Using
                GlobalText = GlobalText.Insert(0, "Data Posted on Server." & Now & vbCrLf)
            Catch ex As Exception
                GlobalText = GlobalText.Insert(0, ex.Message & vbCrLf)
            End Try
            Threading.Thread.Sleep(interval)
        Loop
        itemcon.Close()
    End Sub

    Public Sub SaveToFile()
        ' This function is called when the application is closed
        ' Main information of application writing in a single text file
        Dim Writer As StreamWriter = New StreamWriter(AppPath & "\Settings.txt")
        ' Lines are written in the fixed order delay, server IP, port, post URL, post interval,
        ' columns, and RestoreFromFile reads them back in that same order.
        Writer.WriteLine(txtodindelay.Text)
        Writer.WriteLine(txtserverip.Text)
        Writer.WriteLine(txtport.Text)
        Writer.WriteLine(txtpostURL.Text)
        Writer.WriteLine(txtpostinterval.Text)
        colstr = ""
        ' The saved string is a comma-separated list of quoted names, e.g. checking Symbol and LTP
        ' gives 'Symbol','LTP'.
        For Each o In chklstcols.CheckedIndices
            If colstr = "" Then
                colstr = "'" & chklstcols.Items(o) & "'"
            Else
                colstr = colstr & "," & "'" & chklstcols.Items(o) & "'"
            End If
        Next
        Writer.WriteLine(colstr)
        Writer.Close()
    End Sub
    Public Sub RestoreFromFile()
        ' This function is define to retrive old setting which are store in a text file through the SaveToFile()
        ' This function is call in frmMain_Load() event
        Try
            Dim file As New FileInfo(AppPath & "\Settings.txt")
            If file.Exists Then
                Dim Reader As StreamReader = New StreamReader(AppPath & "\Settings.txt")
                txtodindelay.Text = Reader.ReadLine()
                txtserverip.Text = Reader.ReadLine()
                txtport.Text = Reader.ReadLine()
                txtpostURL.Text = Reader.ReadLine()
                txtpostinterval.Text = Reader.ReadLine()
                colstr = Reader.ReadLine()
                Reader.Close()
            Else
                txtodindelay.Text = ""
                txtserverip.Text = ""
                txtport.Text = ""
                colstr = ""
            End If
            ' This must run after FillColumns has loaded the items, or there is nothing to check.
            If colstr <> "" Then
                For i = 0 To chklstcols.Items.Count - 1
                    ' Matching is by quoted name, so a name inside another saved name is not
                    ' checked.
                    If colstr.Contains("'" & chklstcols.Items(i) & "'") = True Then
                        chklstcols.SetItemChecked(i, True)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnuscript_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuscript.Click
        ' This menu option is used to define some global script
        ScriptMaster = New frmScript()
        ScriptMaster.Show()
    End Sub

    Private Sub mnudate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnudate.Click
        ' This is just a trail version set menu option
        DateSetting = New frmDateSetting()
        DateSetting.Show()
    End Sub
    Private Sub mnuselectodin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuselectodin.Click
        ' This menu option is used to select new odin software option
        SelOdin = New frmSelectOdin()
        SelOdin.Show()
    End Sub


    Private Sub cmdclear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdclear.Click
        ' This function just clear the text displayed in Log functionality
        GlobalText = ""
    End Sub


    Private Sub mnuexit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuexit.Click
        ' This function close the application when user hit menu option
        CloseApplication()
    End Sub

    Private Sub mnucolumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnucolumn.Click
        ' This menu option is define to define column names of the database table
        ColNames = New frmColumnNames()
        ColNames.Show()
    End Sub

    Private Sub cmddisconnect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddisconnect.Click
        ' This disconnects from the server to which data are posted
        txtserverip.Enabled = True
        txtport.Enabled = True
        cmdconnect.Enabled = True
        cmddisconnect.Enabled = False
        ' gPFlag is set before C_Post is released.
        gPFlag = True
        C_Post = Nothing
    End Sub
    Private Sub cmdstoppost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdstoppost.Click
        ' This stop the Post functinality And Enablenable controls
        Try
            ' gSFlag is set before C_PostS is released.
            gSFlag = True
            txtpostinterval.Enabled = True
            txtpostURL.Enabled = True
            cmdstartpost.Enabled = True
            cmdstoppost.Enabled = False
            C_PostS = Nothing
        Catch ex As Exception
        End Try
    End Sub
    Private Sub mnuregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuregister.Click
        ' Diffenet dialog for a kind of message
        Dia1 = New Dialog1()
        Dia1.Show()
        ' The main form is hidden while the registration dialog is open.
        Hide()
    End Sub
    Private Sub mnuunregister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuunregister.Click
        ' Diffenet dialog for a kind of message
        Dia2 = New Dialog2()
        Dia2.Show()
        Hide()
    End Sub
    Private Sub mnusetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnusetting.Click
        ' This menu option is used to apply expiration date so that after complete of particular project on that date application will be stop
        ExpSetting = New frmSetting()
        ExpSetting.Show()
    End Sub

    Private Sub mnuformula_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuformula.Click
        ' Here user determine some basic formula with constant value to get final result
        FormulaMaster = New frmFormulaItem()
        FormulaMaster.Show()
    End Sub
End Class
