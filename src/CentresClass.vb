''' <summary>
''' Keeps cost centres in memory: the adapter fills dtCentres from the main storage database,
''' callers change its rows, and Persist sends the changes back. Load, Purge and Persist report
''' database errors with a message box and return normally.
''' </summary>
Public Class CentresClass
    Public dsCentres As New MainStorageDataSet
    Public taCentres As New MainStorageDataSetTableAdapters.CostCentresTableAdapter
    Public dtCentres As New MainStorageDataSet.CostCentresDataTable

    Public Sub New()
        taCentres.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
        taCentres.ClearBeforeFill = True
        With dtCentres
            .PrimaryKey = New DataColumn() {.CentreIDColumn}
        End With
    End Sub

    Public Sub Load()
        Try
            taCentres.Fill(dtCentres)
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
        End Try
    End Sub
    Public Sub Purge()
        Try
            ' Deletes in the database only, so dtCentres keeps its rows until the next Load.
            taCentres.DeleteAll()
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
    Public Sub PurgeByCentreId(ByVal CentreID As String)
        taCentres.Delete(CentreID)
    End Sub
    Public Sub Persist()
        Try
            taCentres.Update(dtCentres)
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
        End Try
    End Sub
End Class
