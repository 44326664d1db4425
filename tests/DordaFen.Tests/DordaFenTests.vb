Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Xunit

' Runs the built DordaFen.exe as its users do, with its own settings files, against the SQL Server stand-in
' on a database made from src/DordaFenDB.sql; presses a button on its window with xdotool and reads the
' database once the program has exited. Needs mono, sqlite3, xdotool and an X display (DISPLAY).
Public Class DordaFenTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so every test gets its own temporary
    ''' folder, its own copy of the program and its own database.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "DordaFenTests" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The server is started with the data folder "data" under folder, so a login that names the
    ''' database DordaFenDB opens this file.
    ''' </summary>
    Private ReadOnly database As String = Path.Combine(folder, "data", "DordaFenDB.db")
    Private ReadOnly server As Process
    Private program As Process

    Public Sub New()
        Dim binFolder = AppDomain.CurrentDomain.BaseDirectory
        Dim root = binFolder
        ' Walks up from the output folder to the folder that holds src/DordaFenDB.sql; if no
        ' ancestor has that file, root becomes Nothing and TrimEnd throws.
        Do Until File.Exists(Path.Combine(root, "src", "DordaFenDB.sql"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Directory.CreateDirectory(Path.GetDirectoryName(database))
        For Each file In Directory.GetFiles(binFolder)
            IO.File.Copy(file, Path.Combine(folder, Path.GetFileName(file)))
        Next
        Run("sqlite3", database, ".read '" & Path.Combine(root, "src", "DordaFenDB.sql") & "'")
        ' Seeds the ledger types Cash, Bank, lowercase cash, Income and NULL, so the first test
        ' can check that only the exact words Cash and Bank lead to CashOrBank.
        Run("sqlite3", database, "INSERT INTO LedgerHeadTbl (LedID, LedName, LedLedgerType) VALUES (1, 'Cash In Hand', 'Cash'), (2, 'City Bank', 'Bank'), (3, 'Petty', 'cash'), (4, 'Sales', 'Income'), (5, 'Misc', NULL); INSERT INTO DataEntryUpd VALUES (2, 'Update Sales', 'No');")

        ' Binding to port 0 lets the system pick a free port, which is released at once so that
        ' the server can listen on it.
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        File.WriteAllText(Path.Combine(folder, "ServerName.dll"), "127.0.0.1," & port)
        File.WriteAllText(Path.Combine(folder, "Company.dll"), "DordaFenDB")
        File.WriteAllText(Path.Combine(folder, "ServerID.dll"), "tester")
        File.WriteAllText(Path.Combine(folder, "ServerPass.dll"), "test-secret")
        ' For an output folder such as bin/Debug/net10.0 this gives Debug, so the server is taken
        ' from the same build configuration as the tests.
        Dim configuration = New DirectoryInfo(binFolder).Parent.Name
        server = Start("dotnet", """" & Path.Combine(root, "stubs", "SqlServer", "bin", configuration, "net10.0", "SqlServer.dll") & """ " & port & " data tester test-secret")
        ' The first line the server prints is its Listening on message, so reading one line within
        ' 60 seconds means it is accepting connections.
        Assert.True(server.StandardOutput.ReadLineAsync().Wait(60000), "The SQL Server stand-in did not start.")
    End Sub

    <Fact>
    Public Sub UpdateAndCloseMarksCashAndBankLedgersAndRecordsTheUpdate()
        Press("Update And Close")

        ' sqlite3 separates columns with | and Query turns line breaks into |, so all rows and
        ' columns run together in one string.
        Assert.Equal("Cash In Hand|CashOrBank|City Bank|CashOrBank|Petty|Normal|Sales|Normal|Misc|Normal", Query("SELECT LedName, LedAccountSpecific FROM LedgerHeadTbl ORDER BY LedID"))
        Assert.Equal("1|Update AccountSpecification|Yes|2|Update Sales|No", Query("SELECT * FROM DataEntryUpd ORDER BY UpdID"))
    End Sub

    <Fact>
    Public Sub CloseLeavesTheDatabaseUnchanged()
        Dim before = Query("SELECT * FROM LedgerHeadTbl; SELECT * FROM DataEntryUpd")

        Press("X")

        Assert.Equal(before, Query("SELECT * FROM LedgerHeadTbl; SELECT * FROM DataEntryUpd"))
    End Sub

    ' Starts the program, clicks the button with this text once the window shows it, and waits for the exit.
    Private Sub Press(button As String)
        program = Start("mono", "DordaFen.exe")
        Dim window = ""
        Dim deadline = DateTime.Now.AddSeconds(60)
        ' Polls every half second, for at most 60 seconds, for a visible window whose title is
        ' exactly the button text, and stops early if the program exits.
        Do While window = "" AndAlso DateTime.Now < deadline AndAlso Not program.HasExited
            Threading.Thread.Sleep(500)
            window = Run("xdotool", "search", "--onlyvisible", "--name", "^" & button & "$").Split(ChrW(10))(0)
        Loop
        Assert.True(window <> "", "The window never showed the button " & button & ".")
        Run("xdotool", "mousemove", "--window", window, "10", "10", "click", "1")
        Assert.True(program.WaitForExit(60000), "The program did not exit.")
    End Sub

    Private Function Query(sql As String) As String
        Return Run("sqlite3", database, sql).Trim().Replace(ChrW(10), "|")
    End Function

    Private Function Start(fileName As String, arguments As String) As Process
        Dim info As New ProcessStartInfo(fileName, arguments) With {.WorkingDirectory = folder, .UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Return Process.Start(info)
    End Function

    Private Function Run(fileName As String, ParamArray arguments() As String) As String
        Using process = Start(fileName, String.Join(" ", arguments.Select(Function(a) """" & a.Replace("""", "\""") & """")))
            ' The output is read to the end before waiting, so a child process that fills the pipe
            ' cannot block its own exit.
            Dim output = process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            Return output
        End Using
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' program stays Nothing when a test never pressed a button, and both processes are killed
        ' before the folder they use is deleted.
        For Each running In {program, server}
            If running IsNot Nothing AndAlso Not running.HasExited Then running.Kill()
        Next
        Directory.Delete(folder, True)
    End Sub
End Class
