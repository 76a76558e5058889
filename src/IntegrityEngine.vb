''' <summary>
''' Runs module checks and reports them through MainWindow.IntegrityCtrl, which must already exist.
''' </summary>
Public Class IntegrityEngine

    ''' <summary>
    ''' Constructing the engine runs the xlSync check at once.
    ''' </summary>
    Public Sub New()

        'Run row which refreshes all modules
        TestXlSyncModule()

    End Sub

    '''<summary>Main procedure to check the data integrity over the all modules and log any errors in an issue list.</summary>
    Public Sub TestAllModules()

    End Sub

    ''' <summary>
    ''' Replaces all xlSync entries with one entry per model row that has a non-zero status.
    ''' UpdateFinished then hides the alert controls if nothing was logged.
    ''' </summary>
    Public Sub TestXlSyncModule()
        'THIS IS NOT PRODUCTION READY, JUST FOR TESTING PURPOSE. NOT DOING BALANCING VERIFICATION ANYMORE AT THIS STAGE (MOVED TO DATABASE). BETTER FUTURE PHASE.

        Dim IntegrityCtrl As IntegrityControl = MainWindow.IntegrityCtrl

        'Clear existing integrity list
        IntegrityCtrl.ClearLog("xlSync")

        'Loops thru the Excel models & tests each item. Logs a warning/error if not healthy.
        For Each drModel As MainStorageDataSet.LiveScanModelsRow In ServiceMasterData.dtLiveScanModels.Rows
            ' Deleted rows are skipped because reading their fields throws.
            If drModel.RowState <> DataRowState.Deleted Then
                ' Status 0, and any code outside 1 to 9, logs nothing.
                Select Case drModel.StatusCode
                    Case 0  'No error
                    Case 1  'File not found
                        ' Only the workbook is passed here. The other cases pass the worksheet as
                        ' {0} and the workbook as {1}.
                        IntegrityCtrl.LogIssue("xlSync_NoFile", drModel.Workbook)
                    Case 2  'Worksheet not found
                        IntegrityCtrl.LogIssue("xlSync_NoSheet", drModel.Worksheet, drModel.Workbook)
                    Case 3  'Tag not found
                        IntegrityCtrl.LogIssue("xlSync_NoTag", drModel.Worksheet, drModel.Workbook)
                    Case 4  'No periods mapped
                        IntegrityCtrl.LogIssue("xlSync_NoPeriods", drModel.Worksheet, drModel.Workbook)
                    Case 5  'No accounts found
                        IntegrityCtrl.LogIssue("xlSync_NoAcct", drModel.Worksheet, drModel.Workbook)
                    Case 6  'No rows found
                        IntegrityCtrl.LogIssue("xlSync_NoRows", drModel.Worksheet, drModel.Workbook)
                    Case 7  'Invalid Interval period number format Fix?
                        IntegrityCtrl.LogIssue("xlSync_InvalidNumFormat", drModel.Worksheet, drModel.Workbook)
                    Case 8  'Worksheet not balancing
                        IntegrityCtrl.LogIssue("xlSync_NotBalancing", drModel.Worksheet, drModel.Workbook)
                    Case 9  'Unknown error
                        ' If no format line has this ID, the text itself becomes the message,
                        ' under module 0.
                        IntegrityCtrl.LogIssue("Unknown error") 'TEXT HARDCODED & 1 MESSAGE ONLY!
                End Select
            End If
        Next

        'Check if need to manage any visibility or other control
        IntegrityCtrl.UpdateFinished()
        IntegrityCtrl = Nothing

    End Sub

End Class
