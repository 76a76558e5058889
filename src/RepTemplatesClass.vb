''' <summary>
''' Holds report templates in memory: the adapter fills dtRepTemplates from the main storage
''' database, keyed by template ID, and Persist writes the table's changes back. Each Load replaces
''' the previous contents, and Load and Persist show database errors in a message box instead of
''' throwing.
''' </summary>
Public Class RepTemplatesClass
    Public dsRepTemplates As New MainStorageDataSet
    Public taRepTemplates As New MainStorageDataSetTableAdapters.RepTemplatesTableAdapter
    Public dtRepTemplates As New MainStorageDataSet.RepTemplatesDataTable

    Public Sub New()
        taRepTemplates.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
        taRepTemplates.ClearBeforeFill = True
        With dtRepTemplates
            .PrimaryKey = New DataColumn() {.RepTemplateIDColumn}
        End With
    End Sub

    Public Sub Load()
        Try
            taRepTemplates.Fill(dtRepTemplates)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Public Sub Persist()
        Try
            taRepTemplates.Update(dtRepTemplates)
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
End Class
