''' <summary>
''' Keeps rows keyed by folder, workbook and worksheet in memory, loaded from the main storage
''' database, and saves edits through Persist, which can refill the table afterwards.
''' </summary>
Public Class LiveScanModelsClass
    Public dsLiveScanModels As New MainStorageDataSet
    Public taLiveScanModels As New MainStorageDataSetTableAdapters.LiveScanModelsTableAdapter
    Public dtLiveScanModels As New MainStorageDataSet.LiveScanModelsDataTable

    Public Sub New()
        With taLiveScanModels
            .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            .ClearBeforeFill = True
        End With
        With dtLiveScanModels
            ' With this key, Rows.Find can look up a row by its three parts, and no two rows may
            ' share all three.
            .PrimaryKey = New DataColumn() {.FolderColumn, .WorkbookColumn, .WorksheetColumn}    'this is to allow for a more efficient way to find basic row for audting
            .DefaultView.Sort = "Folder, Workbook, Worksheet"
        End With
    End Sub
    Public Sub Load()
        Try
            taLiveScanModels.Fill(dtLiveScanModels)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False without reloading when the update fails. A failed reload only shows Load's
    ''' message, and Persist still returns True.
    ''' </summary>
    Public Function Persist(ByVal Reload As Boolean) As Boolean
        Try
            taLiveScanModels.Update(dtLiveScanModels)
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
            Persist = False
            Exit Function
        End Try
        If Reload Then Load()
        Persist = True
    End Function
End Class
