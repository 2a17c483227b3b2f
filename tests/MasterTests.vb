Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Reflection

<TestFixture>
Public Class MasterTests
    <SetUp>
    Public Sub SetUp()
        FreshStart()
    End Sub

    ''' <summary>
    ''' Sets the current row and raises the grid's Click through its protected OnClick, as a mouse
    ''' click would, so the form's click handler loads that row into its boxes.
    ''' </summary>
    Private Shared Sub Click(ByVal grid As Object, ByVal row As Integer)
        grid.CurrentRowIndex = row
        grid.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(grid, {EventArgs.Empty})
    End Sub

    ''' <summary>Types a name and leaves the box, as a person does before Save.</summary>
    Private Shared Sub TypeName(ByVal form As Form, ByVal name As String)
        ' Moving the focus on to txtshort and pumping events lets txtscript's leave and validation
        ' handlers run before Save, as they would for a person.
        Ctl(form, "txtscript").Focus()
        Ctl(form, "txtscript").Text = name
        Ctl(form, "txtshort").Focus()
        Application.DoEvents()
    End Sub

    <Test>
    Public Sub ScriptManagement()
        RunApp(Sub(main)
                   Ctl(main, "mnuscript").PerformClick()
                   Dim form As frmScript = ScriptMaster
                   ' Each script takes its first three letters as its short name, and the grid
                   ' lists the names in capitals.
                   For Each name As String In {"gold", "silver"}
                       Ctl(form, "cmdadd").PerformClick()
                       TypeName(form, name)
                       Ctl(form, "txtshort").Text = name.Substring(0, 3)
                       Ctl(form, "cmdsave").PerformClick()
                   Next
                   Assert.AreEqual("2 Records", Ctl(form, "lblcount").Text)
                   Assert.AreEqual("GOLD", Ctl(form, "dgscript").Item(0, 0))
                   Assert.AreEqual("SILVER", Ctl(form, "dgscript").Item(1, 0))

                   ' A name that already exists is refused with a message, and the count stays at
                   ' 2.
                   Ctl(form, "cmdadd").PerformClick()
                   TypeName(form, "GOLD")
                   Ctl(form, "cmdsave").PerformClick()
                   Assert.That(Messages, Has.Some.EqualTo("Exist: Record Already Exist."))
                   Assert.AreEqual("2 Records", Ctl(form, "lblcount").Text)

                   ' Editing row 1 changes its short name, which grid column 1 shows.
                   Click(Ctl(form, "dgscript"), 1)
                   Ctl(form, "cmdedit").PerformClick()
                   Ctl(form, "txtshort").Text = "SLV"
                   Ctl(form, "cmdsave").PerformClick()
                   Assert.AreEqual("SLV", Ctl(form, "dgscript").Item(1, 1))

                   ' Deleting row 0 leaves SILVER as the only row.
                   Click(Ctl(form, "dgscript"), 0)
                   Ctl(form, "cmddelete").PerformClick()
                   Assert.AreEqual("1 Records", Ctl(form, "lblcount").Text)
                   Assert.AreEqual("SILVER", Ctl(form, "dgscript").Item(0, 0))

                   ' ZINC is written with only its name. Reopening the form reloads from the
                   ' database, and the empty expiry field shows the box unchecked.
                   ExtractTests.Master("insert into scriptmaster (scriptname) values (?)", "ZINC")
                   Ctl(form, "cmdclose").PerformClick()
                   Ctl(main, "mnuscript").PerformClick()
                   form = ScriptMaster
                   Click(Ctl(form, "dgscript"), 1)
                   Assert.AreEqual("ZINC", Ctl(form, "txtscript").Text)
                   Assert.IsFalse(Ctl(form, "chkexp").Checked)
               End Sub)
    End Sub

    <Test>
    Public Sub FormulaManagement()
        RunApp(Sub(main)
                   ' A=10 and B=5 go straight into itemdata through the program's open connection.
                   For Each item As String In {"A,10", "B,5"}
                       Dim cmd As New SQLiteCommand("insert into itemdata(itemname,value1) values (@name,@value)", scon)
                       cmd.Parameters.AddWithValue("@name", item.Split(","c)(0))
                       cmd.Parameters.AddWithValue("@value", item.Split(","c)(1))
                       cmd.ExecuteNonQuery()
                   Next
                   Ctl(main, "mnuformula").PerformClick()
                   Dim form As frmFormulaItem = FormulaMaster
                   Ctl(form, "cmdadd").PerformClick()
                   TypeName(form, "SUM")
                   Ctl(form, "txtshort").Text = "ABSUM"
                   ' Spaces around + let the evaluation find A and B as tokens: 10 + 5 = 15,
                   ' stored under the short name ABSUM.
                   Ctl(form, "txtformula").Text = "A + B"
                   Ctl(form, "cmdsave").PerformClick()
                   Assert.AreEqual("1 Records", Ctl(form, "lblcount").Text)
                   Assert.AreEqual("A + B", Ctl(form, "dgitem").Item(0, 2))
                   Assert.AreEqual("15", Item("ABSUM", "value1"))

                   Ctl(form, "cmdadd").PerformClick()
                   TypeName(form, "BAD")
                   Ctl(form, "txtshort").Text = "BAD"
                   ' A + becomes 10 +, which does not compute. Save reports the error, and after
                   ' Cancel no BAD row exists in either list.
                   Ctl(form, "txtformula").Text = "A +"
                   Ctl(form, "cmdsave").PerformClick()
                   Assert.That(Messages, Has.Some.StartsWith("Error in Expression: "))
                   Ctl(form, "cmdcancel").PerformClick()
                   Assert.AreEqual("1 Records", Ctl(form, "lblcount").Text)
                   Assert.IsNull(Item("BAD", "value1"))

                   ' Editing keeps the row and replaces its formula, shown in grid column 2.
                   Click(Ctl(form, "dgitem"), 0)
                   Ctl(form, "cmdedit").PerformClick()
                   Ctl(form, "txtformula").Text = "A - B"
                   Ctl(form, "cmdsave").PerformClick()
                   Assert.AreEqual("A - B", Ctl(form, "dgitem").Item(0, 2))

                   ' Deleting the formula also removes its ABSUM row from itemdata.
                   Click(Ctl(form, "dgitem"), 0)
                   Ctl(form, "cmddelete").PerformClick()
                   Assert.AreEqual("0 Records", Ctl(form, "lblcount").Text)
                   Assert.IsNull(Item("ABSUM", "value1"))

                   ' TWO has only a name and a formula, so its short name is empty and active is
                   ' unchecked.
                   ExtractTests.Master("insert into formulamaster (scriptname, formula) values (?,?)", "TWO", "1 + 1")
                   Ctl(form, "cmdclose").PerformClick()
                   Ctl(main, "mnuformula").PerformClick()
                   form = FormulaMaster
                   Click(Ctl(form, "dgitem"), 0)
                   Assert.AreEqual("TWO", Ctl(form, "txtscript").Text)
                   Assert.AreEqual("", Ctl(form, "txtshort").Text)
                   Assert.IsFalse(Ctl(form, "chkactive").Checked)
               End Sub)
    End Sub

    <Test>
    Public Sub ColumnNamesReachTheMainWindow()
        RunApp(Sub(main)
                   ' The captions come from columnnames; txtcol5 starts as Expiry Date in a fresh
                   ' master database.
                   Ctl(main, "mnucolumn").PerformClick()
                   Dim form As frmColumnNames = ColNames
                   Assert.AreEqual("Expiry Date", Ctl(form, "txtcol5").Text)
                   Ctl(form, "txtcol2").Text = "Close"
                   Ctl(form, "txtcol6").Text = "Low Volume"
                   Ctl(form, "cmdsave").PerformClick()
                   Ctl(form, "cmdclose").PerformClick()
                   ' On activation the main window rebuilds chklstcols from the saved names, so
                   ' Close and Low Volume appear in their places.
                   Activate(main)
                   Assert.AreEqual({"LTP", "Close", "High", "Low", "Expiry Date", "Low Volume"}, Texts(Ctl(main, "chklstcols").Items))

                   ' Checks not yet saved outlive the activation; a name inside another is not one of them.
                   Ctl(main, "chklstcols").SetItemChecked(5, True)
                   ' Opening and closing Settings, then activating again, must not drop the
                   ' unsaved check.
                   Ctl(main, "mnusetting").PerformClick()
                   Ctl(ExpSetting, "cmdclose").PerformClick()
                   Activate(main)
                   Assert.AreEqual({"Low Volume"}, Texts(Ctl(main, "chklstcols").CheckedItems))
                   ' The exit prompt is answered No. The second run has no FreshStart, so the
                   ' check it shows was stored by the first run.
                   Answers.Enqueue("No")
                   Ctl(main, "mnuexit").PerformClick()
               End Sub)
        RunApp(Sub(main) Assert.AreEqual({"Low Volume"}, Texts(Ctl(main, "chklstcols").CheckedItems)))
    End Sub

    ''' <summary>The window manager activates the main window again when a window closes; Xvfb has none.</summary>
    Private Shared Sub Activate(ByVal main As frmMain)
        ' OnActivated raises Activated, running the same handler that a real activation would.
        main.GetType().GetMethod("OnActivated", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {EventArgs.Empty})
    End Sub

    <Test>
    Public Sub SelectOdinStoresTheEdition()
        RunApp(Sub(main)
                   ' Choosing Client with a title stores both in the registry and sets W_PARA to
                   ' &H82A2 at once.
                   Ctl(main, "mnuselectodin").PerformClick()
                   Ctl(SelOdin, "rbclient").Checked = True
                   Ctl(SelOdin, "txttitle").Text = "Odin Title"
                   Ctl(SelOdin, "cmdok").PerformClick()
                   Assert.AreEqual("Client", Application.CommonAppDataRegistry.GetValue("Odin"))
                   Assert.AreEqual("Odin Title", Application.CommonAppDataRegistry.GetValue("Title"))
                   Assert.AreEqual(&H82A2, W_PARA)
               End Sub)
        ' With an edition already stored, the next start opens no selection form, sets W_PARA to
        ' &H81EB for Diet and reads Title back from the registry.
        Application.CommonAppDataRegistry.SetValue("Odin", "Diet")
        SelOdin = Nothing
        RunApp(Sub(main)
                   Assert.IsNull(SelOdin)
                   Assert.AreEqual(&H81EB, W_PARA)
                   Assert.AreEqual("Odin Title", Title)
               End Sub)
    End Sub

    <Test>
    Public Sub ExpirySetting()
        RunApp(Sub(main)
                   Ctl(main, "mnusetting").PerformClick()
                   ' Number mode hides the separator panel, and Save stores NumberSystem as True
                   ' and updates the module field at once.
                   Ctl(ExpSetting, "rdonumber").Checked = True
                   Assert.IsFalse(Ctl(ExpSetting, "Panel2").Visible)
                   Ctl(ExpSetting, "cmdsave").PerformClick()
                   Assert.AreEqual("True", Application.CommonAppDataRegistry.GetValue("NumberSystem"))
                   Assert.IsTrue(MainModule.NumberSystem)

                   ' Month mode shows the panel again, and Save stores the separator beside
                   ' NumberSystem False.
                   Ctl(ExpSetting, "rdomonth").Checked = True
                   Assert.IsTrue(Ctl(ExpSetting, "Panel2").Visible)
                   Ctl(ExpSetting, "txtsep").Text = "-"
                   Ctl(ExpSetting, "cmdsave").PerformClick()
                   Assert.AreEqual("False", Application.CommonAppDataRegistry.GetValue("NumberSystem"))
                   Assert.AreEqual("-", Application.CommonAppDataRegistry.GetValue("Separator"))
                   Assert.IsFalse(MainModule.NumberSystem)
                   Assert.AreEqual("-", MainModule.Sep)
                   Ctl(ExpSetting, "cmdclose").PerformClick()

                   ' Reopening the form shows the stored mode and separator.
                   Ctl(main, "mnusetting").PerformClick()
                   Assert.IsTrue(Ctl(ExpSetting, "rdomonth").Checked)
                   Assert.AreEqual("-", Ctl(ExpSetting, "txtsep").Text)

                   ' In number mode the stored separator is kept for month mode.
                   Ctl(ExpSetting, "rdonumber").Checked = True
                   Ctl(ExpSetting, "cmdsave").PerformClick()
                   Ctl(ExpSetting, "cmdclose").PerformClick()
                   Ctl(main, "mnusetting").PerformClick()
                   ' A Save in number mode on a freshly opened form still leaves Separator at -,
                   ' and switching to month mode shows it in the box.
                   Ctl(ExpSetting, "cmdsave").PerformClick()
                   Assert.AreEqual("-", Application.CommonAppDataRegistry.GetValue("Separator"))
                   Ctl(ExpSetting, "rdomonth").Checked = True
                   Assert.AreEqual("-", Ctl(ExpSetting, "txtsep").Text)
               End Sub)
    End Sub
End Class
