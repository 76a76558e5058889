' Reads report template lines from the main storage database into dtRepTemplateLines, either all
' of them or those of one template, and writes edits back with UpdateRepTemplateLines. Each fill
' empties the table first, so loading one template replaces whatever was there. Every function
' returns True on success and False after showing a message box.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class RepTemplateLinesClass
    Public dsRepTemplateLines As New MainStorageDataSet
    Public taRepTemplateLines As New MainStorageDataSetTableAdapters.RepTemplateLinesTableAdapter
    Public dtRepTemplateLines As New MainStorageDataSet.RepTemplateLinesDataTable

    Public Sub New()
        With taRepTemplateLines
            .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            .ClearBeforeFill = True
        End With
    End Sub

    Public Function LoadRepTemplateLines() As Boolean
        Try
            taRepTemplateLines.Fill(dtRepTemplateLines)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function

    Public Function LoadRepTemplateLines(ByVal RepTemplateID As String) As Boolean
        Try
            taRepTemplateLines.FillByRepTemplateID(dtRepTemplateLines, RepTemplateID)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Removes the template's lines in the database only, and rows already in dtRepTemplateLines
    ''' stay until the next fill.
    ''' </summary>
    Public Function PurgeRepTemplateLines(ByVal RepTemplateID As String) As Boolean
        Try
            taRepTemplateLines.DeleteByRepTemplateID(RepTemplateID)
            Return True
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Sends the added, changed and deleted rows of the table to the database in one call.
    ''' </summary>
    Public Function UpdateRepTemplateLines() As Boolean
        Try
            taRepTemplateLines.Update(dtRepTemplateLines)
            Return True
        Catch exSQL As Exception
            MsgBox("Internal sql error:" & exSQL.ToString)
            Return False
        End Try
    End Function
End Class
