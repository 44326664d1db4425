' On load, reads server, database and login values from text files in the application folder,
' builds a SQL Server connection string, points both table adapters at it, fills their tables and
' opens a shared connection. Button1 walks every ledger row, sets LedAccountSpecific from the
' row's ledger type through a parameterized UPDATE, then marks the "Update AccountSpecification"
' entry as done, saves it and ends the application. The connection string must be built before the
' adapters fill or the connection opens.
Imports System.Data.SqlClient
Public Class UpdateTotalCostValue

    ''' <summary>
    ''' Opened once on load and reused by every UPDATE command in Button1.
    ''' </summary>
    Dim con As New SqlConnection
    Dim cmd As New SqlCommand
    Dim con2 As New SqlConnection
    Dim cmd2 As New SqlCommand

    Private Sub TransactionSingleTBLBindingNavigatorSaveItem_Click(sender As Object, e As EventArgs)
        Me.Validate()
        Me.TransactionSingleTBLBindingSource.EndEdit()
        Me.TableAdapterManager.UpdateAll(Me.DordaFenDBDataSet)

    End Sub

    Private Sub UpdateTotalCostValue_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LoadDllBtn_Click(sender, e)


        ' DTConText is filled by LoadDllBtn_Click, called just above, so it holds the connection
        ' string by now.
        DataEntryUpdTableAdapter.Connection.ConnectionString = DTConText.Text
        LedgerHeadTblTableAdapter.Connection.ConnectionString = DTConText.Text


        Me.DataEntryUpdTableAdapter.Fill(Me.DordaFenDBDataSet.DataEntryUpd)
        Me.LedgerHeadTblTableAdapter.Fill(Me.DordaFenDBDataSet.LedgerHeadTbl)

        con.ConnectionString = DTConText.Text & ";" & "Persist Security Info=True"
        ' Closes a connection left open by an earlier load before reopening it.
        If con.State = ConnectionState.Open Then
            con.Close()
        End If
        con.Open()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.Hide()
        Dim cn As Integer
        ' One pass per grid row: with 3 rows, cn is 4 and Y runs 1, 2, 3.
        cn = LedgerHeadTblDataGridView.RowCount + 1


        LedgerHeadTblBindingSource.MoveFirst()
        Dim Y As Integer = 1
        Do While Y < cn

            ' A new command each pass keeps @LedName from being added twice to one command.
            cmd = con.CreateCommand
            cmd.CommandType = CommandType.Text

            ' These text boxes show the current ledger row, so the MoveNext below makes the next
            ' pass read the next row.
            If LedLedgerTypeTextBox.Text = "Cash" Or LedLedgerTypeTextBox.Text = "Bank" Then
                cmd.CommandText = "Update LedgerHeadTbl SET LedAccountSpecific = 'CashOrBank' where LedName = @LedName"
            Else
                cmd.CommandText = "Update LedgerHeadTbl SET LedAccountSpecific = 'Normal' where LedName = @LedName"
            End If
            cmd.Parameters.AddWithValue("@LedName", LedNameTextBox.Text)

            cmd.ExecuteNonQuery()
            LedgerHeadTblBindingSource.MoveNext()
            Y += 1
        Loop

        LedgerHeadTblBindingSource.MoveFirst()

        ' Narrows the entries to the marker row, so the status box writes to that row.
        DataEntryUpdBindingSource.Filter = "UpdName = 'Update AccountSpecification'"
        StatusTextBox.Text = "Yes"
        ' Pushes "Yes" into the bound row now, so EndEdit and Update below save it.
        StatusTextBox.DataBindings("Text").WriteValue()

        Me.Validate()
        Me.DataEntryUpdBindingSource.EndEdit()
        ' After saving, the End that follows terminates the whole application.
        Me.DataEntryUpdTableAdapter.Update(Me.DordaFenDBDataSet)
        End
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        End
    End Sub

    ''' <summary>
    ''' Reads the first line of each file in turn: user name, password, database, then server.
    ''' </summary>
    Private Sub LoadDllBtn_Click(sender As Object, e As EventArgs) Handles LoadDllBtn.Click
        ' Any failed read jumps to L0, skips the remaining files and shows the error. The string
        ' is still built from whatever the fields hold.
        On Error GoTo L0
        'This is The Portion of Procedure of Auto Data Connectivity Through Dim Statement 
        Dim IDPath As String = My.Application.Info.DirectoryPath
        Dim IDPath1 = IDPath & "\" & "ServerID.dll"
        Dim IDReader = My.Computer.FileSystem.OpenTextFileReader(IDPath1)
        txtUserName.Text = IDReader.ReadLine()
        IDReader.Close()

        Dim passPath As String = My.Application.Info.DirectoryPath
        Dim passPath1 = passPath & "\" & "ServerPass.dll"
        Dim passReader = My.Computer.FileSystem.OpenTextFileReader(passPath1)
        txtPassword.Text = passReader.ReadLine()
        passReader.Close()

        Dim comName As String = My.Application.Info.DirectoryPath
        Dim comName1 = comName & "\" & "Company.dll"
        Dim comReader = My.Computer.FileSystem.OpenTextFileReader(comName1)
        cmbDatabases.Text = comReader.ReadLine()
        comReader.Close()

        Dim serverName As String = My.Application.Info.DirectoryPath
        Dim serverName1 = serverName & "\" & "ServerName.dll"
        Dim serverReader = My.Computer.FileSystem.OpenTextFileReader(serverName1)
        cmbServers.Text = serverReader.ReadLine()
        serverReader.Close()


L0:
        If Err.Number <> 0 Then MsgBox(Err.Description)

        DTConText.Text = "Data Source=" & cmbServers.Text & ";Initial Catalog=" & cmbDatabases.Text & ";Persist Security Info=True;User ID=" & txtUserName.Text & ";Password=" & txtPassword.Text
    End Sub
End Class
