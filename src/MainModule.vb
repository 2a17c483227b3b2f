Imports System.Data.OleDb
Imports System.Data.SQLite
Imports System.Text
Imports System.Threading
Imports System.Runtime.InteropServices

Module MainModule
    ' Master data (Access) and the item store (SQLite)
    Public con As OleDbConnection
    Public com, com1 As OleDbCommand
    Public dr As OleDbDataReader
    Public da As OleDbDataAdapter
    Public scon As SQLiteConnection
    Public scom1 As SQLiteCommand
    Public sda As SQLiteDataAdapter
    ' The itemdata fields: itemname, then a value and a change field for each of the 15 columns
    Public part_query As String
    Public NoCols As Integer

    ' Each worker runs until its flag is set
    Public gFlag, gPFlag, gSFlag As Boolean
    Public C_Extract, C_Post, C_PostS As Thread

    Public isRegisteredUser As Boolean
    Public gDelay As Double
    Public gCounter As Integer
    Public GlobalText, GlobalTexttest, global2, StrData As String
    Public Title As String
    Public W_PARA As Integer
    Public NumberSystem As Boolean
    Public Sep As String
    Public AppPath As String

    Public SelOdin As frmSelectOdin
    Public ScriptMaster As frmScript
    Public DateSetting As frmDateSetting
    Public ExpSetting As frmSetting
    Public FormulaMaster As frmFormulaItem
    Public ColNames As frmColumnNames
    Public Dia1 As Dialog1
    Public Dia2 As Dialog2

    Public Const WM_GETTEXT As Integer = &HD
    Public Const WM_GETTEXTLENGTH As Integer = &HE
    Public Const WM_COMMAND As Integer = &H111
    Public Const GW_HWNDNEXT As Integer = 2
    Public Const GW_CHILD As Integer = 5
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpClassName As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpWindowName As String) As IntPtr
    Public Declare Function FindWindowEx Lib "user32" Alias "FindWindowExA" (ByVal hWndParent As IntPtr, ByVal hWndChildAfter As IntPtr, <MarshalAs(UnmanagedType.LPStr)> ByVal lpszClass As String, <MarshalAs(UnmanagedType.LPStr)> ByVal lpszWindow As String) As IntPtr
    Public Declare Function GetWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal wCmd As Integer) As IntPtr
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Long, ByVal lParam As Long) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Long, ByVal lParam As StringBuilder) As Integer
    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Long, ByVal lParam As IntPtr) As Integer

    Public Sub Main()
        AppPath = IO.Path.GetDirectoryName(GetType(MainModule).Assembly.Location)
        ' The trial ends on the date stored by Future Date Setting
        Dim trialEnd As String = Application.CommonAppDataRegistry.GetValue("FutureDate")
        If trialEnd <> "" AndAlso Date.Today > Date.Parse(trialEnd, Globalization.CultureInfo.InvariantCulture) Then
            MsgBox("The trial period of this application has expired.", MsgBoxStyle.Critical, "Trial Expired")
            Exit Sub
        End If
        Dim key As String = Application.CommonAppDataRegistry.GetValue("RegistrationKey")
        isRegisteredUser = key <> "" AndAlso Licence.Check(key)
        Application.Run(frmMain)
    End Sub

    ''' <summary>Connection strings of the master database and the item store, both in AppPath.</summary>
    Public Function MasterConnectionString() As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & IO.Path.Combine(AppPath, "OdinData.mdb")
    End Function

    Public Function ItemConnectionString() As String
        Return "Data Source=" & IO.Path.Combine(AppPath, "ItemData.db")
    End Function

    Public Sub Connect()
        con = New OleDbConnection(MasterConnectionString())
        con.Open()
        scon = New SQLiteConnection(ItemConnectionString())
        scon.Open()
        part_query = "itemname"
        For n As Integer = 1 To 15
            part_query = part_query & ",value" & n & ",change" & n
        Next
        scom1 = New SQLiteCommand("create table if not exists itemdata (" & part_query.Replace(",", " text,") & " text)", scon)
        scom1.ExecuteNonQuery()
        sda = New SQLiteDataAdapter("select * from itemdata", scon)
    End Sub

    ''' <summary>
    ''' Replaces each space-separated token that names an itemdata row with that item's value from
    ''' the second part_query column, then evaluates the text with DataTable.Compute. With A=10 and
    ''' B=5, "A + B" becomes "10 + 5" and gives 15. A formula that does not compute throws.
    ''' </summary>
    Public Function EvaluateFormula(ByVal formula As String, ByVal valueformat As String, ByVal itemcon As SQLiteConnection) As Object
        Dim scriptname(25), s, ans As String
        ans = formula
        ' Split breaks only on single spaces, so item names must be separated by spaces to be
        ' found.
        scriptname = ans.Split(" ")

        For i As Integer = 0 To UBound(scriptname)
            s = scriptname(i)
            Dim cmd As New SQLiteCommand("select " & part_query & " from itemdata where itemname=@itemname ", itemcon)
            cmd.Parameters.AddWithValue("@itemname", s)
            Dim reader As SQLiteDataReader = cmd.ExecuteReader
            If reader.Read Then
                ' Replace acts on the whole expression, so every occurrence of the token text
                ' is replaced.
                ans = ans.Replace(s, reader(1))
            End If
            reader.Close()
        Next

        Dim dt As New DataTable
        ' The value format decides the text that is stored.
        Return Format(dt.Compute(ans, Nothing), valueformat)
    End Function
End Module
