''' <summary>
''' Checks start-up, exit and the log and refresh-rate controls, each test beginning with
''' FreshStart. With the Odin registry value deleted, the main window opens with scon open, the five
''' column items, a delay of 10 and Timer1 at 10000 ms, that is seconds times 1000. Answering No to
''' the quit prompt keeps the form but still writes Settings.txt as six lines, with checked columns
''' quoted and comma-joined, and the next run reads them back. A delay of 2.5 gives both timers 2500
''' and stores Delay; 0 gives 1 ms; a non-number saved on exit restarts at 10.
''' </summary>
<TestFixture>
Public Class StartTests
    <SetUp>
    Public Sub SetUp()
        FreshStart()
    End Sub

    <Test>
    Public Sub StartOpensTheMainWindowWithBothStores()
        Application.CommonAppDataRegistry.DeleteValue("Odin", False)
        RunApp(Sub(main)
                   Assert.AreEqual("Odin To Postdata On Server", main.Text)
                   Assert.AreEqual(ConnectionState.Open, scon.State)
                   Assert.AreEqual({"LTP", "Open", "High", "Low", "Expiry Date"}, Texts(Ctl(main, "chklstcols").Items))
                   Assert.AreEqual("10", Ctl(main, "txtodindelay").Text)
                   Assert.AreEqual(10000, Ctl(main, "Timer1").Interval)
                   Assert.AreEqual("Speed Pro", Title)
                   Assert.IsTrue(SelOdin IsNot Nothing AndAlso SelOdin.Visible)
               End Sub)
    End Sub

    <Test>
    Public Sub ExitWritesSettingsAndNoKeepsTheProgramOpen()
        RunApp(Sub(main)
                   Ctl(main, "txtodindelay").Text = "3"
                   Ctl(main, "txtserverip").Text = "127.0.0.1"
                   Ctl(main, "txtport").Text = "9100"
                   Ctl(main, "txtpostURL").Text = "http://127.0.0.1:9200/"
                   Ctl(main, "txtpostinterval").Text = "1"
                   Ctl(main, "chklstcols").SetItemChecked(0, True)
                   Ctl(main, "chklstcols").SetItemChecked(2, True)
                   Answers.Enqueue("No")
                   Ctl(main, "mnuexit").PerformClick()
                   Assert.That(Messages, Has.Some.Contains("Are You Sure Want To Quit From This Application ?"))
                   Assert.IsFalse(main.IsDisposed)
                   Assert.AreEqual({"3", "127.0.0.1", "9100", "http://127.0.0.1:9200/", "1", "'LTP','High'"},
                                   File.ReadAllLines(Path.Combine(AppPath, "Settings.txt")))
               End Sub)
        RunApp(Sub(main)
                   Assert.AreEqual("3", Ctl(main, "txtodindelay").Text)
                   Assert.AreEqual({"LTP", "High"}, Texts(Ctl(main, "chklstcols").CheckedItems))
               End Sub)
    End Sub

    <Test>
    Public Sub ClearLogAndRefreshRate()
        RunApp(Sub(main)
                   GlobalText = "some log"
                   Ctl(main, "cmdclear").PerformClick()
                   Assert.AreEqual("", GlobalText)
                   Ctl(main, "txtodindelay").Text = "2.5"
                   Assert.AreEqual(2500, Ctl(main, "Timer1").Interval)
                   Assert.AreEqual(2500, Ctl(main, "Timer2").Interval)
                   Assert.AreEqual("2.5", Application.CommonAppDataRegistry.GetValue("Delay"))
                   Ctl(main, "txtodindelay").Text = "0"
                   Assert.AreEqual(1, Ctl(main, "Timer1").Interval)
                   Assert.AreEqual(1, Ctl(main, "Timer2").Interval)
                   Ctl(main, "txtodindelay").Text = "ten"
                   Answers.Enqueue("No")
                   Ctl(main, "mnuexit").PerformClick()
               End Sub)
        ' A saved rate that is no number starts as the default.
        Dim opened As Boolean = False
        RunApp(Sub(main)
                   opened = True
                   Assert.AreEqual("10", Ctl(main, "txtodindelay").Text)
                   Assert.AreEqual(10000, Ctl(main, "Timer1").Interval)
               End Sub)
        Assert.IsTrue(opened)
    End Sub
End Class
