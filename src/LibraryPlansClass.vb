''' <summary>
''' Holds the plan library in memory: the adapter, pointed at the library database rather than main
''' storage, fills dtLibraryPlans, and Persist writes edited rows back. Each Load replaces the
''' table's contents, and errors in Load and Persist show a message box and are not rethrown.
''' </summary>
Public Class LibraryPlansClass
    Public dsLibraryPlans As New LibraryDataSet
    Public taLibraryPlans As New LibraryDataSetTableAdapters.LibraryPlansTableAdapter
    Public dtLibraryPlans As New LibraryDataSet.LibraryPlansDataTable

    Public Sub New()
        taLibraryPlans.Connection.ConnectionString = My.Settings.AppDbLibraryConnString
        taLibraryPlans.ClearBeforeFill = True
        With dtLibraryPlans
            .PrimaryKey = New DataColumn() {.PlanIDColumn}
        End With
    End Sub

    Public Sub Load()
        Try
            taLibraryPlans.Fill(dtLibraryPlans)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Public Sub Persist()
        Try
            taLibraryPlans.Update(dtLibraryPlans)
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
End Class
