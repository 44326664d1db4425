Imports System.ComponentModel
Imports System.Data.SqlClient

' The table adapters of DordaFenDBDataSet: each reads its table's columns through its SqlConnection and
' writes changed rows back by the table's key.
Namespace DordaFenDBDataSetTableAdapters

    Public MustInherit Class TableAdapterBase
        Inherits Component

        ''' <summary>
        ''' Names both the SQL table and the DataSet table, so each subclass passes the name that
        ''' DordaFenDBDataSet gives that table, such as DataEntryUpd.
        ''' </summary>
        Private ReadOnly tableName As String

        Public Property Connection As New SqlConnection
        Public Property ClearBeforeFill As Boolean = True

        Protected Sub New(tableName As String)
            Me.tableName = tableName
        End Sub

        ''' <summary>
        ''' The SELECT lists the DataTable's own columns, so for DataEntryUpd it reads UpdID,
        ''' UpdName and Status. With ClearBeforeFill off, a row whose key is already in the table is
        ''' refreshed rather than added twice, because the table has a primary key.
        ''' </summary>
        Public Function Fill(table As DataTable) As Integer
            If ClearBeforeFill Then table.Clear()
            Dim columns = table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName)
            Using adapter As New SqlDataAdapter("SELECT " & String.Join(", ", columns) & " FROM " & tableName, Connection)
                Return adapter.Fill(table)
            End Using
        End Function

        Public Function Update(dataSet As DordaFenDBDataSet) As Integer
            Dim table = dataSet.Tables(tableName)
            ' Takes only the first key column, which matches the single ID key that
            ' DordaFenDBDataSet gives each table.
            Dim key = table.PrimaryKey(0).ColumnName
            Dim columns = table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) c <> key).ToList()
            ' For LedgerHeadTbl this builds UPDATE LedgerHeadTbl SET LedName = @LedName,
            ' LedLedgerType = @LedLedgerType, LedAccountSpecific = @LedAccountSpecific WHERE LedID
            ' = @Original_LedID.
            Dim command As New SqlCommand("UPDATE " & tableName & " SET " & String.Join(", ", columns.Select(Function(c) c & " = @" & c)) & " WHERE " & key & " = @Original_" & key, Connection)
            For Each column In columns
                command.Parameters.Add("@" & column, SqlDbType.NVarChar, 0, column)
            Next
            ' The key is matched by the row's original value, so the row is still found in the
            ' database even if its ID was edited in memory.
            command.Parameters.Add("@Original_" & key, SqlDbType.Int, 0, key).SourceVersion = DataRowVersion.Original
            Using adapter As New SqlDataAdapter With {.UpdateCommand = command}
                Return adapter.Update(table)
            End Using
        End Function
    End Class

    Public Class DataEntryUpdTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("DataEntryUpd")
        End Sub
    End Class

    Public Class LedgerHeadTblTableAdapter
        Inherits TableAdapterBase

        Public Sub New()
            MyBase.New("LedgerHeadTbl")
        End Sub
    End Class

    Public Class TableAdapterManager
        Inherits Component

        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
        End Enum

        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property DataEntryUpdTableAdapter As DataEntryUpdTableAdapter
        Public Property LedgerHeadTblTableAdapter As LedgerHeadTblTableAdapter
        Public Property UpdateOrder As UpdateOrderOption

        ' Saves the changed rows through each adapter that the manager holds.
        Public Function UpdateAll(dataSet As DordaFenDBDataSet) As Integer
            Dim count = 0
            ' Saves DataEntryUpd before LedgerHeadTbl, skips any adapter left unset and adds up
            ' their counts; an exception from the first adapter stops the second from running.
            For Each adapter As TableAdapterBase In {DataEntryUpdTableAdapter, LedgerHeadTblTableAdapter}
                If adapter IsNot Nothing Then count += adapter.Update(dataSet)
            Next
            Return count
        End Function
    End Class
End Namespace
