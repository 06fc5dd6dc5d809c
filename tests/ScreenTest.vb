''' <summary>
''' Each test works in a temporary working folder with a fresh clubSportif.accdb made from
''' src/clubSportif.sql, shows the program's main window and opens a screen from its menu. The
''' message boxes that the screens raise are closed by a timer that ticks inside their modal loop,
''' and their texts are kept in Messages.
''' </summary>
Public MustInherit Class ScreenTest
    Implements IDisposable

    Protected ReadOnly Main As New Global.ALTATOR.ALTATOR()
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
    Private WithEvents answerer As New Timer With {.Interval = 50}

    Protected Sub New()
        Dim schema = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "clubSportif.sql")
        IO.Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        Sql(".read '" & schema & "'")
        answerer.Start()
        Main.Show()
    End Sub

    ''' <summary>
    ''' Runs a command of the sqlite3 shell on the test's database and returns what it prints.
    ''' </summary>
    Protected Shared Function Sql(ByVal command As String) As String
        Dim shell = Process.Start(New ProcessStartInfo("sqlite3", "clubSportif.accdb """ & command & """") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Dim output = shell.StandardOutput.ReadToEnd()
        shell.WaitForExit()
        Return output.Trim().Replace(vbLf, " / ")
    End Function

    ''' <summary>
    ''' Clicks an item of the main window's menu and returns the screen that it opens inside.
    ''' </summary>
    Protected Function Open(Of T As Form)(ByVal item As ToolStripMenuItem) As T
        item.PerformClick()
        Return CType(Main.ActiveMdiChild, T)
    End Function

    ''' <summary>
    ''' Counts the files that this process holds open on the test's database.
    ''' </summary>
    Protected Function OpenConnections() As Integer
        Dim list = Process.Start(New ProcessStartInfo("ls", "-l /proc/" & Process.GetCurrentProcess().Id & "/fd") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return list.StandardOutput.ReadToEnd().Split(CChar(vbLf)).Count(Function(line) line.EndsWith(IO.Path.Combine(folder, "clubSportif.accdb")))
    End Function

    Protected Shared Function Rows(ByVal grid As DataGridView) As String
        Return String.Join(" / ", grid.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells(0).Value)))
    End Function

    Private Sub answerer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answerer.Tick
        For Each dialog In Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Messages.Add(CStr(dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)))
            dialog.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Dispose()
        Main.Close()
        Environment.CurrentDirectory = IO.Path.GetTempPath()
        IO.Directory.Delete(folder, True)
    End Sub
End Class
