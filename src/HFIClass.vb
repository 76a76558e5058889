' Loads period figures per account, and per cost centre when that setting is on, into one
' in-memory table through overloaded fills, then writes edits back with UpdateHFI. Each fill first
' empties dtHFI, so the table holds only the rows of the last filter used. The LoadHFI overloads
' and UpdateHFI return False after showing a message box, while the duplicate loads and the purges
' let database errors reach the caller.
Imports System.Windows.Forms.DataVisualization.Charting
Public Class HFIClass
    Public dsHFI As New MainStorageDataSet
    Public taHFI As New MainStorageDataSetTableAdapters.HFITableAdapter
    Public dtHFI As New MainStorageDataSet.HFIDataTable

    Public Sub New()
        With taHFI
            .Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
            .ClearBeforeFill = True
        End With
        ' The key is chosen once, at construction: with cost centres on, there is one row per
        ' period, account and centre; otherwise two rows for the same period and account break the
        ' key constraint when loaded. Changing the setting later does not affect an existing
        ' instance.
        With dtHFI
            If My.Settings.p_UseStructureCostCentres Then
                .PrimaryKey = New DataColumn() {.PeriodDecColumn, .AccountIDColumn, .CentreIDColumn}
            Else
                .PrimaryKey = New DataColumn() {.PeriodDecColumn, .AccountIDColumn}
            End If
        End With
    End Sub

    Public Function LoadHFI() As Boolean
        Try
            taHFI.Fill(dtHFI)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadHFI(ByVal PeriodDec As Decimal) As Boolean
        Try
            taHFI.FillByPeriodDec(dtHFI, PeriodDec)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadHFI(ByVal PeriodDecMin As Decimal, ByVal PeriodDecMax As Decimal) As Boolean
        Try
            taHFI.FillByPeriodRange(dtHFI, PeriodDecMin, PeriodDecMax)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadHFI(ByVal PeriodDecMin As Decimal, ByVal PeriodDecMax As Decimal, ByVal CC As String) As Boolean
        Try
            taHFI.FillByCCAndPeriodRange(dtHFI, PeriodDecMin, PeriodDecMax, CC)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns True whenever it returns, and a database error surfaces as an exception instead.
    ''' </summary>
    Public Function LoadHFIDuplicates(ByVal PeriodDec As Decimal, ByVal AccountID As String) As Boolean
        taHFI.FillByPeriodDecAndAcct(dtHFI, PeriodDec, AccountID)
        Return True
    End Function
    Public Function LoadHFIDuplicates(ByVal PeriodDec As Decimal, ByVal AccountID As String, ByVal CentreID As String) As Boolean
        taHFI.FillByPeriodDecAndAcctAndCC(dtHFI, PeriodDec, CentreID, AccountID)
        Return True
    End Function

    Public Function UpdateHFI() As Boolean
        Try
            taHFI.Update(dtHFI)
            Return True
        Catch exSQL As Exception
            MsgBox("Updating database failed! Please try again", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes in the database, and rows already in dtHFI stay until the next fill.
    ''' </summary>
    Public Function PurgeHFIRows(ByVal PeriodDec As Decimal, ByVal AccountID As String) As Boolean
        taHFI.DeleteByPeriodDecAndAcct(PeriodDec, AccountID)
        Return True
    End Function
    Public Function PurgeHFIRows(ByVal PeriodDec As Decimal, ByVal AccountID As String, ByVal CentreID As String) As Boolean
        taHFI.DeleteByPeriodDecAndAcctAndCC(PeriodDec, AccountID, CentreID)
        Return True
    End Function
End Class
