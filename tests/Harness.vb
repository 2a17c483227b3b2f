Imports System.Data.SQLite
Imports System.Reflection

''' <summary>Runs the program from its own start and drives its windows as a person would.</summary>
Public Module Harness
    ''' <summary>Every message box shown, as "caption: text".</summary>
    Public Messages As New List(Of String)
    ''' <summary>The buttons to press on the next message boxes; with none queued a box is closed.</summary>
    Public Answers As New Queue(Of String)
    ''' <summary>
    ''' Folder of files that the program reads as the trading terminal; FreshStart passes its path
    ''' in ODIN_TERMINAL.
    ''' </summary>
    Public Terminal As String = Path.Combine(Path.GetTempPath(), "odin-terminal")

    ''' <summary>A clean machine: no stores, no Settings.txt, the stand-in terminal with two watch windows.</summary>
    Public Sub FreshStart()
        ' Pooled SQLite connections are dropped first so none stays open on a store whose file is
        ' deleted next; the next start builds both stores anew.
        SQLiteConnection.ClearAllPools()
        Dim folder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)
        For Each name As String In {"OdinData.mdb", "ItemData.db", "Settings.txt"}
            File.Delete(Path.Combine(folder, name))
        Next
        For Each name As String In {"Title", "FutureDate", "RegistrationKey", "NumberSystem", "Separator"}
            Application.CommonAppDataRegistry.DeleteValue(name, False)
        Next
        ' The edition is preset to Diet, so a run starts without asking which edition to use.
        Application.CommonAppDataRegistry.SetValue("Odin", "Diet")
        If Directory.Exists(Terminal) Then Directory.Delete(Terminal, True)
        Directory.CreateDirectory(Terminal)
        File.WriteAllText(Path.Combine(Terminal, ".caption"), "Speed Pro Diet")
        ' Each line holds a name, the LTP, three more column values and the expiry, separated by
        ' tabs.
        File.WriteAllText(Path.Combine(Terminal, "MCX"), "GOLD" & vbTab & "62150.00" & vbTab & "62000" & vbTab & "62300" & vbTab & "61900" & vbTab & "26FEB2027" & vbLf &
                                                         "GOLD" & vbTab & "62410.00" & vbTab & "62200" & vbTab & "62500" & vbTab & "62100" & vbTab & "28APR2027" & vbLf)
        File.WriteAllText(Path.Combine(Terminal, "NSE"), "NIFTY" & vbTab & "24350.50" & vbTab & "24300" & vbTab & "24400" & vbTab & "24250" & vbTab & "25FEB2027" & vbLf)
        Environment.SetEnvironmentVariable("ODIN_TERMINAL", Terminal)
        Messages.Clear()
        Answers.Clear()
        ' Cleared so that a later check of SelOdin sees only a form opened by the next run.
        SelOdin = Nothing
        StrData = ""
    End Sub

    ''' <summary>Runs Sub Main; action gets the main window once it is open, then every window closes.</summary>
    Public Sub RunApp(ByVal action As Action(Of frmMain))
        Dim failure As Exception = Nothing
        ' Sub Main blocks in Application.Run, so the test acts from timers, which tick inside that
        ' loop and inside any modal message box.
        Dim started As New Timer With {.Interval = 200}
        Dim answerer As New Timer With {.Interval = 100}
        AddHandler answerer.Tick, AddressOf AnswerMessageBoxes
        AddHandler started.Tick, Sub()
                                     ' Waits until frmMain is open, then runs the action once.
                                     If Application.OpenForms("frmMain") Is Nothing Then Exit Sub
                                     started.Stop()
                                     Try
                                         action(CType(Application.OpenForms("frmMain"), frmMain))
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                     ' Whether the action passed or failed, all three workers are
                                     ' told to stop and given five seconds each. Clearing the
                                     ' fields leaves the next test no leftover threads.
                                     gFlag = True
                                     gPFlag = True
                                     gSFlag = True
                                     For Each worker As Threading.Thread In {C_Extract, C_Post, C_PostS}
                                         If worker IsNot Nothing Then worker.Join(5000)
                                     Next
                                     C_Extract = Nothing
                                     C_Post = Nothing
                                     C_PostS = Nothing
                                     ' Closing every form ends Application.Run, so Main returns.
                                     For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
                                         open.Close()
                                     Next
                                 End Sub
        started.Start()
        answerer.Start()
        MainModule.Main()
        started.Stop()
        answerer.Stop()
        ' Rethrown through ExceptionDispatchInfo, so the failure keeps the stack trace from where
        ' it was thrown.
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    Private Sub AnswerMessageBoxes()
        ' Message boxes are found by their form type's name, and their caption, text and buttons
        ' are read from private fields.
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Messages.Add(box.Text & ": " & Field(box, "msgbox_text"))
            Dim button As Button = Nothing
            If Answers.Count > 0 Then
                Dim answer As String = Answers.Dequeue()
                ' Answers match a button's text with the & mnemonic removed, as in No. With no
                ' answer queued or no matching button, the box is just closed.
                button = CType(Field(box, "buttons"), Button()).FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text.Replace("&", "") = answer)
            End If
            If button Is Nothing Then box.Close() Else button.PerformClick()
        Next
    End Sub

    Private Function Field(ByVal owner As Object, ByVal name As String) As Object
        ' GetField returns Nothing for a missing field, so a wrong name fails here with a null
        ' reference.
        Return owner.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(owner)
    End Function

    ''' <summary>A control or menu item of a window, by its name in the designer.</summary>
    Public Function Ctl(ByVal owner As Form, ByVal name As String) As Object
        ' Designer controls declared WithEvents are properties in VB, hence GetProperty. The
        ' result is Object, so callers use late binding.
        Return owner.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).GetValue(owner, Nothing)
    End Function

    ''' <summary>The texts of a list's entries.</summary>
    Public Function Texts(ByVal list As IEnumerable) As String()
        Return list.Cast(Of Object).Select(Function(o) o.ToString).ToArray()
    End Function

    ''' <summary>Lets the windows work until the condition holds.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit As Date = Now.AddSeconds(seconds)
        ' Between checks, every 20 ms, DoEvents lets timers and the windows run on this thread. A
        ' timeout fails the test, showing the log and every message seen.
        Do Until condition()
            If Now > limit Then Assert.Fail("Timed out; log: " & GlobalText & "; messages: " & String.Join(" | ", Messages))
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>One field of an itemdata row, read as the grid reads it; Nothing while the row is missing.</summary>
    Public Function Item(ByVal itemname As String, ByVal field As String) As String
        ' The field name goes into the SQL text, so it must be a column of itemdata. A missing row
        ' gives Nothing; a NULL field gives an empty string.
        Using cmd As New SQLiteCommand("select " & field & " from itemdata where itemname=@itemname", scon)
            cmd.Parameters.AddWithValue("@itemname", itemname)
            Dim value As Object = cmd.ExecuteScalar()
            Return If(value Is Nothing, Nothing, value.ToString)
        End Using
    End Function
End Module
