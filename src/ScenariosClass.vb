''' <summary>
''' Holds scenarios in memory: the adapter fills dtScenarios from the main storage database, callers
''' edit rows, and Persist writes them back, while Purge and PurgeByScenarioId delete in the
''' database directly.
''' </summary>
Public Class ScenariosClass
    Public dsScenarios As New MainStorageDataSet
    Public taScenarios As New MainStorageDataSetTableAdapters.ScenariosTableAdapter
    Public dtScenarios As New MainStorageDataSet.ScenariosDataTable

    Public Sub New()
        taScenarios.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
        taScenarios.ClearBeforeFill = True

        With Me.dtScenarios
            ' New rows get an empty description instead of DBNull, so reading Description through
            ' the typed row does not throw.
            .DescriptionColumn.DefaultValue = ""
        End With

        With dtScenarios
            .PrimaryKey = New DataColumn() {.ScenarioIDColumn}
        End With
    End Sub

    Public Sub Load()
        Try
            taScenarios.Fill(dtScenarios)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Public Sub Purge()
        Try
            taScenarios.DeleteAll()
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
    Public Sub PurgeByScenarioId(ByVal ScenarioID As String)
        ' Unlike Purge, errors here are not caught and reach the caller.
        taScenarios.Delete(ScenarioID)
    End Sub
    Public Sub Persist()
        Try
            taScenarios.Update(dtScenarios)
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
End Class
