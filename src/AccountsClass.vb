''' <summary>
''' Holds the accounts table in memory: the adapter fills dtAccounts from the main storage database,
''' callers edit its rows, and Persist writes those edits back. Database errors in Load, Purge and
''' Persist end in a message box, not an exception.
''' </summary>
Public Class AccountsClass
    Public dsAccounts As New MainStorageDataSet
    Public taAccounts As New MainStorageDataSetTableAdapters.AccountsTableAdapter
    Public dtAccounts As New MainStorageDataSet.AccountsDataTable

    Public Sub New()
        taAccounts.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
        taAccounts.ClearBeforeFill = True
        With dtAccounts
            .PrimaryKey = New DataColumn() {.AccountIDColumn}
        End With
    End Sub

    Public Sub Load()
        Try
            taAccounts.Fill(dtAccounts)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Public Sub Purge()
        Try
            taAccounts.DeleteAll()
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
    Public Sub PurgeByAccountId(ByVal AccountID As String)
        ' Errors here are not caught and reach the caller, and the matching row already in
        ' dtAccounts is left in place.
        taAccounts.Delete(AccountID)
    End Sub
    Public Sub Persist()
        Try
            taAccounts.Update(dtAccounts)
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
End Class
