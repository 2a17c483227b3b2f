Imports System.Data.SQLite

<TestFixture>
Public Class ExtractTests
    <SetUp>
    Public Sub SetUp()
        FreshStart()
    End Sub

    ''' <summary>Writes master data straight into the database file that the OleDb stand-in keeps.</summary>
    Friend Shared Sub Master(ByVal sql As String, ByVal ParamArray values() As Object)
        ' OdinData.mdb is kept as a SQLite file, so master rows can be written into it directly,
        ' on a connection of their own beside the program's.
        Using master As New SQLiteConnection("Data Source=" & Path.Combine(AppPath, "OdinData.mdb"))
            master.Open()
            Dim cmd As New SQLiteCommand(sql, master)
            For Each value As Object In values
                cmd.Parameters.Add(New SQLiteParameter With {.Value = value})
            Next
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Scripts GOLD (with expiry), NIFTY and SILVER, a formula on the GOLD items; then
    ''' Refresh, check both watch windows and the LTP and High columns, and Start Extract.</summary>
    Friend Shared Sub StartExtract(ByVal main As frmMain)
        ' Only GOLD is scripted with expiry (last value True), so its two rows become GOLD-FEB and
        ' GOLD-APR. NIFTY and SILVER go by their short names, NF and SILV.
        Master("insert into scriptmaster values (?,?,?,?)", "GOLD", "GOLD", True, True)
        Master("insert into scriptmaster values (?,?,?,?)", "NIFTY", "NF", True, False)
        Master("insert into scriptmaster values (?,?,?,?)", "SILVER", "SILV", True, False)
        ' Split on single spaces, GOLD-APR - GOLD-FEB gives three tokens, and the two item names
        ' are replaced by their LTP. The first pass computes 62410.00 - 62150.00 = 260, which
        ' #####.## formats as 260.
        Master("insert into formulamaster values (?,?,?,?,?)", "SPREAD", "SPREAD", "GOLD-APR - GOLD-FEB", "#####.##", True)
        ' The separator is set before Start Extract so the GOLD items are named with a hyphen,
        ' matching the formula.
        MainModule.Sep = "-"
        Ctl(main, "txtodindelay").Text = "0.3"
        Ctl(main, "cmbrefresh").PerformClick()
        ' Watch-window entries 0 and 1 are MCX and NSE; column entries 0 and 2 are LTP and High,
        ' which land in value1 and value3.
        Ctl(main, "chklstmwatch").SetItemChecked(0, True)
        Ctl(main, "chklstmwatch").SetItemChecked(1, True)
        Ctl(main, "chklstcols").SetItemChecked(0, True)
        Ctl(main, "chklstcols").SetItemChecked(2, True)
        Ctl(main, "cmdstartextract").PerformClick()
        ' SPREAD at 260 shows that both GOLD rows were read and the formula computed; the NF row
        ' shows that the NSE window was read too.
        WaitFor(Function() Item("SPREAD", "value1") = "260" AndAlso Item("NF", "value1") IsNot Nothing)
    End Sub

    <Test>
    Public Sub RefreshListsTheWatchWindows()
        RunApp(Sub(main)
                   Ctl(main, "cmbrefresh").PerformClick()
                   ' Each file in the Terminal folder appears as one watch window, and Refresh
                   ' turns Timer2 on once the terminal is found.
                   Assert.AreEqual({"MCX", "NSE"}, Texts(Ctl(main, "chklstmwatch").Items))
                   Assert.IsTrue(Ctl(main, "Timer2").Enabled)
                   For n As Integer = 1 To 12
                       File.WriteAllText(Path.Combine(Terminal, "W" & n), "NIFTY" & vbTab & n & vbLf)
                   Next
                   Ctl(main, "cmbrefresh").PerformClick()
                   ' Twelve more windows give 14 entries, so the list is not cut short.
                   Assert.AreEqual(14, Ctl(main, "chklstmwatch").Items.Count)
                   ' No window has this caption (the terminal's is Speed Pro Diet), so Refresh
                   ' reports it and turns both timers off.
                   Application.CommonAppDataRegistry.SetValue("Title", "No Such Terminal")
                   Ctl(main, "cmbrefresh").PerformClick()
                   Assert.That(Messages, Has.Some.EqualTo("OdinToPostApp: Application not found!"))
                   Assert.IsFalse(Ctl(main, "Timer1").Enabled)
                   Assert.IsFalse(Ctl(main, "Timer2").Enabled)
               End Sub)
    End Sub

    <Test>
    Public Sub StartExtractNamesAndUpdatesTheItems()
        ' A child window with no caption comes first; the list's entries still read their own windows.
        Directory.CreateDirectory(Path.Combine(Terminal, "A"))
        RunApp(Sub(main)
                   StartExtract(main)
                   Assert.AreEqual("62150.00", Item("GOLD-FEB", "value1"))
                   Assert.AreEqual("62300", Item("GOLD-FEB", "value3"))
                   ' After passes over unchanged data, the change field reads 2.
                   Assert.AreEqual("2", Item("GOLD-FEB", "change1"))
                   Assert.AreEqual("24350.50", Item("NF", "value1"))
                   ' Column 2 is not checked, so value2 holds 0 instead of the window's 24300.
                   Assert.AreEqual("0", Item("NF", "value2"))
                   ' SILVER is scripted but is in no window yet, so it has no row.
                   Assert.IsNull(Item("SILV", "value1"))
                   ' The four rows are GOLD-FEB, GOLD-APR, NF and SPREAD.
                   WaitFor(Function() CType(Ctl(main, "dgscriptinfo").DataSource, DataTable).Rows.Count = 4)

                   File.WriteAllText(Path.Combine(Terminal, "MCX"), "GOLD" & vbTab & "62100.00" & vbTab & "0" & vbTab & "62400" & vbTab & "0" & vbTab & "26FEB2027" & vbLf &
                                                                    "GOLD" & vbTab & "62500.00" & vbTab & "0" & vbTab & "62500" & vbTab & "0" & vbTab & "28APR2027" & vbLf)
                   WaitFor(Function() Item("SPREAD", "value1") = "400")
                   Assert.AreEqual("62100.00", Item("GOLD-FEB", "value1"))
                   ' A fall gives change 0 (LTP 62150.00 to 62100.00). A rise gives 1: High 62300
                   ' to 62400, and GOLD-APR 62410.00 to 62500.00, which also lifts SPREAD from 260
                   ' to 400.
                   Assert.AreEqual("0", Item("GOLD-FEB", "change1"))
                   Assert.AreEqual("1", Item("GOLD-FEB", "change3"))
                   Assert.AreEqual("1", Item("GOLD-APR", "change1"))
                   Assert.AreEqual("1", Item("SPREAD", "change1"))

                   ' Switching to number mode in the running program renames the GOLD rows by
                   ' position, GOLD1 for the first and GOLD2 for the second. The appended SILVER
                   ' line, with only an LTP, now gives SILV a row.
                   MainModule.NumberSystem = True
                   File.AppendAllText(Path.Combine(Terminal, "MCX"), "SILVER" & vbTab & "75320.00" & vbLf)
                   WaitFor(Function() Item("GOLD2", "value1") = "62500.00")
                   Assert.AreEqual("62100.00", Item("GOLD1", "value1"))
                   Assert.AreEqual("75320.00", Item("SILV", "value1"))
               End Sub)
    End Sub
End Class

<TestFixture>
Public Class StopExtractTests
    <SetUp>
    Public Sub SetUp()
        FreshStart()
    End Sub

    <Test>
    Public Sub SameDataForFivePassesIsLogged()
        RunApp(Sub(main)
                   ExtractTests.StartExtract(main)
                   ' With the window data never changing, the extraction stops itself and logs it
                   ' after at least five passes.
                   WaitFor(Function() Ctl(main, "rtbprocess").Text.Contains("Data Update Stopped thru Odin."))
                   Assert.GreaterOrEqual(gCounter, 5)
               End Sub)
    End Sub

    <Test>
    Public Sub StopExtractEndsTheExtraction()
        RunApp(Sub(main)
                   ExtractTests.StartExtract(main)
                   PostTests.ConnectToServer(main)
                   Ctl(main, "txtpostURL").Text = "http://127.0.0.1:" & PostTests.FreePort() & "/"
                   Ctl(main, "txtpostinterval").Text = "1"
                   Ctl(main, "cmdstartpost").PerformClick()
                   Ctl(main, "cmddisconnect").PerformClick()
                   ' The threads are kept before Stop because the next Start replaces C_Extract.
                   ' The post URL points at a free port, so nothing answers the posts.
                   Dim posting As Threading.Thread = C_PostS
                   Dim extraction As Threading.Thread = C_Extract
                   Ctl(main, "cmdstopextract").PerformClick()
                   ' Starting again at once must not keep the old extraction or the posting thread
                   ' alive; both end within five seconds.
                   Ctl(main, "cmdstartextract").PerformClick()
                   Assert.IsTrue(extraction.Join(5000))
                   Assert.IsTrue(posting.Join(5000))
                   extraction = C_Extract
                   Ctl(main, "cmdstopextract").PerformClick()
                   Assert.IsTrue(extraction.Join(5000))
                   Assert.IsFalse(Ctl(main, "Timer1").Enabled)
                   Assert.IsFalse(Ctl(main, "Timer2").Enabled)
                   Assert.IsTrue(Ctl(main, "cmdstartextract").Enabled)
                   Assert.IsTrue(Ctl(main, "txtodindelay").Enabled)
                   Assert.IsFalse(Ctl(main, "cmdstopextract").Enabled)
                   Assert.IsFalse(Ctl(main, "cmdconnect").Enabled)
               End Sub)
    End Sub

    <Test>
    Public Sub StopExtractRefusesWhileConnected()
        RunApp(Sub(main)
                   ExtractTests.StartExtract(main)
                   PostTests.ConnectToServer(main)
                   ' While the server is connected, Stop is refused with a message, and the
                   ' extraction and Timer1 keep running.
                   Ctl(main, "cmdstopextract").PerformClick()
                   Assert.That(Messages, Has.Some.EqualTo("Stop Error: Please Disconnect To Server First and then click on Stop Extract"))
                   Assert.IsTrue(C_Extract.IsAlive)
                   Assert.IsTrue(Ctl(main, "Timer1").Enabled)
               End Sub)
    End Sub
End Class
