' Rebuilds the accounts table from the report template lines. It clears the accounts table and
' reloads the template. Each line whose function is 0 or 1, whose FSI is non-empty and whose type
' is not the increment tag adds one account keyed by its trimmed FSI. The accounts are then purged
' and saved, and a full recalculation is flagged. The status bar and wait cursor show progress
' while it runs.
Imports System
Imports Microsoft.VisualBasic

Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports GemBox.Spreadsheet
Imports BizCtrlsLib
Friend Class AccountsGenerator
    '------------------ Global variables ---------------------------
    Const IncrementTag As String = "X"
    '-----------------------------------------------------------------
    Const FSIEnum As Integer = 0
    Const AccountEnum As Integer = 1

    Private RepTemplateLines As RepTemplateLinesClass

    Public Sub New()
        MyBase.New()
        RepTemplateLines = New RepTemplateLinesClass
    End Sub

    Public Sub PopulateSimplifiedAccounts()
        Dim SFRow As MainStorageDataSet.RepTemplateLinesRow
        Dim AccountsRecord As MainStorageDataSet.AccountsRow

        MainWindow.MainStatusLabel.Text = My.Resources.AccountsGeneratorStatus
        MainWindow.UseWaitCursor = True
        ' Clearing first means the table is rebuilt entirely from the template. The later Find
        ' only removes duplicates within this run.
        ServiceMasterData.dtAccounts.Rows.Clear()

        RepTemplateLines.LoadRepTemplateLines()

        For Each SFRow In RepTemplateLines.dtRepTemplateLines.Rows
            ' Let's clean-up possible NULL values
            ' ===================================
            If SFRow.IsLineFunctionNull Then SFRow.LineFunction = 3
            If SFRow.IsFSINull Then SFRow.FSI = ""
            ' A null LineFunction was set to 3 above, so those lines fail this 0-or-1 test and are
            ' skipped.
            If (SFRow.LineFunction = 0 OrElse _
                SFRow.LineFunction = 1) Then

                If (SFRow.FSI <> "" AndAlso SFRow.LineType.ToString <> IncrementTag) Then

                    ' Find searches the table's primary key with the trimmed FSI. When a later
                    ' template line repeats an FSI, the first line's descriptions and type are
                    ' kept.
                    AccountsRecord = ServiceMasterData.dtAccounts.Rows.Find(Trim(SFRow.FSI.ToString))

                    If AccountsRecord Is Nothing Then
                        AccountsRecord = ServiceMasterData.dtAccounts.NewAccountsRow
                        With AccountsRecord
                            .AccountID = Trim(SFRow.FSI.ToString)
                            .FSI = Trim(SFRow.FSI.ToString)
                            .Description1 = Trim(SFRow.Description1.ToString)
                            .Description2 = Trim(SFRow.Description2.ToString)
                            ' CChar keeps only the first character of LineType, so AccountType is
                            ' always one character long.
                            .AccountType = CStr(CChar(SFRow.LineType))
                        End With
                        ServiceMasterData.dtAccounts.Rows.Add(AccountsRecord)
                    End If
                End If
            End If
        Next

        ' Purge and save run only after every template line has been processed.
        ServiceMasterData.PurgeAccounts()
        ServiceMasterData.UpdateAccounts()
        AccountsRecord = Nothing
        ServiceGlobalVariables.ExecRqTrRecalcAll = True
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
        MainWindow.UseWaitCursor = False
    End Sub

End Class
