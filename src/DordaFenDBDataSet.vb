' The DataSet that UpdateTotalCostValue binds to: the DataEntryUpd and LedgerHeadTbl tables, each keyed
' by its whole-number ID column.
Public Class DordaFenDBDataSet
    Inherits DataSet

    Public ReadOnly Property DataEntryUpd As DataTable
    Public ReadOnly Property LedgerHeadTbl As DataTable

    Public Sub New()
        DataEntryUpd = AddTable("DataEntryUpd", "UpdID", "UpdName", "Status")
        LedgerHeadTbl = AddTable("LedgerHeadTbl", "LedID", "LedName", "LedLedgerType", "LedAccountSpecific")
    End Sub

    Private Function AddTable(name As String, key As String, ParamArray columns() As String) As DataTable
        Dim table = Tables.Add(name)
        table.PrimaryKey = {table.Columns.Add(key, GetType(Integer))}
        For Each column In columns
            table.Columns.Add(column, GetType(String))
        Next
        Return table
    End Function
End Class
