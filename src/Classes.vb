' Wraps typed-dataset table adapters so that callers can load, purge and save transactions,
' library transactions, distinct models and view parameters. Each of these classes owns one public
' DataTable. Its Load methods refill that table and its Update method writes the table's pending
' row changes back. Every method catches any exception, shows a message box and returns False, so
' callers check the Boolean result instead of handling errors. The file also holds a helper that
' maps keys to text stored as delimited ListBox items, and a comparer that sorts ListView items by
' one column's text.
#Region "Datasource classes"
Public Class TransactionsClass
    Dim dsTransactions As New TransactionsDataSet
    Dim taTransactions As New TransactionsDataSetTableAdapters.TransactionsTableAdapter
    ''' <summary>
    ''' Shared with callers, who read and edit it directly; every Load method below overwrites it
    ''' and UpdateTransactions saves its changes.
    ''' </summary>
    Public dtTransactions As New TransactionsDataSet.TransactionsDataTable
    Public Sub New()
        ' With ClearBeforeFill on, each Fill empties dtTransactions first, so the table holds only
        ' the latest query's rows and any edits not yet saved by UpdateTransactions are lost on
        ' the next load.
        taTransactions.ClearBeforeFill = True
    End Sub
    ''' <summary>
    ''' The exception detail is not shown or rethrown; the caller sees only False.
    ''' </summary>
    Public Function LoadTransactions(PeriodDec As Decimal) As Boolean
        Try
            taTransactions.FillByPeriodDec(dtTransactions, PeriodDec)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' AccountID is passed as given, together with the two period bounds.
    ''' </summary>
    Public Function LoadTransactionsByRangeAndAccount(PeriodDecMin As Decimal, PeriodDecMax As Decimal, AccountID As String) As Boolean
        Try
            taTransactions.FillByPeriodRangeAndAccount(dtTransactions, PeriodDecMin, PeriodDecMax, AccountID)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadTransactionsByHistorical(PeriodDec As Decimal, HistoricalYN As Boolean) As Boolean
        Try
            taTransactions.FillByPeriodDecAndHistoricalYN(dtTransactions, PeriodDec, HistoricalYN)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadTransactionsByCC(PeriodDec As Decimal, CC As String) As Boolean
        Try
            taTransactions.FillByPeriodDecAndCC(dtTransactions, PeriodDec, CC)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadTransactionsByScen(PeriodDec As Decimal, Scen As String) As Boolean
        Try
            ' ALERT: must keep taTransactions.ClearBeforeFill = True unless we want to union queries!
            taTransactions.FillByPeriodDecAndScen(dtTransactions, PeriodDec, Scen, "")

            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadTransactionsByCCAndScen(PeriodDec As Decimal, CC As String, Scen As String) As Boolean
        Try
            taTransactions.FillByPeriodDecAndCCAndScen(dtTransactions, PeriodDec, CC, Scen, "")
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The Purge methods run delete queries straight against the database rather than through
    ''' dtTransactions, so rows already loaded stay in the table until the next Load. They show the
    ''' full exception text instead of the titled critical message.
    ''' </summary>
    Public Function PurgeAllTransactions() As Boolean
        Try
            taTransactions.DeleteAllTransactions()
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
    Public Function PurgeAllActuals() As Boolean
        Try
            taTransactions.DeleteAllActuals()
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' ModuleID is a Byte, so only values 0 to 255 can be passed.
    ''' </summary>
    Public Function PurgeTransactionsByModel(ModuleID As Byte, ModelID As Long) As Boolean
        Try
            taTransactions.DeleteModel(ModuleID, ModelID)
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
    Public Function PurgeTransactionsByModule(ModuleID As Byte) As Boolean
        Try
            taTransactions.DeleteModule(ModuleID)
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The adapter sends an insert, update or delete for each row according to its RowState, so
    ''' unchanged rows cause no database work.
    ''' </summary>
    Public Function UpdateTransactions() As Boolean
        Try
            taTransactions.Update(dtTransactions)
            Return True
        Catch ex As Exception
            MsgBox("Updating database failed! Please try again", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
End Class
Public Class LibraryTransactionsClass
    Dim dsLibTransactions As New LibraryDataSet
    Dim taLibTransactions As New LibraryDataSetTableAdapters.LibraryTransactionsTableAdapter
    Public dtLibTransactions As New LibraryDataSet.LibraryTransactionsDataTable
    Public Sub New()
        ' The connection string from settings is set before any query runs, so every fill, delete
        ' and update of this adapter uses the library database it names.
        taLibTransactions.Connection.ConnectionString = My.Settings.AppDbLibraryConnString
        taLibTransactions.ClearBeforeFill = True
    End Sub
    ''' <summary>
    ''' PlanID is the first filter on every library query, so loads and the purge each apply to one
    ''' plan.
    ''' </summary>
    Public Function LoadLibTransactions(PlanID As String, PeriodDec As Decimal) As Boolean
        Try
            taLibTransactions.FillByPeriodDec(dtLibTransactions, PlanID, PeriodDec)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadLibTransactionsByCC(PlanID As String, PeriodDec As Decimal, CC As String) As Boolean
        Try
            taLibTransactions.FillByPeriodDecAndCC(dtLibTransactions, PlanID, PeriodDec, CC)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadLibTransactionsByScen(PlanID As String, PeriodDec As Decimal, Scen As String) As Boolean
        Try

            taLibTransactions.FillByPeriodDecAndScen(dtLibTransactions, PlanID, PeriodDec, Scen, "")
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadLibTransactionsByCCAndScen(PlanID As String, PeriodDec As Decimal, CC As String, Scen As String) As Boolean
        Try
            taLibTransactions.FillByPeriodDecAndCCAndScen(dtLibTransactions, PlanID, PeriodDec, CC, Scen, "")
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function PurgeLibTransactions(PlanID As String) As Boolean
        Try
            taLibTransactions.DeleteByPlanID(PlanID)
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Only rows changed since the last load are written; because of ClearBeforeFill, calling a
    ''' Load first would discard them.
    ''' </summary>
    Public Function UpdateLibTransactions() As Boolean
        Try
            taLibTransactions.Update(dtLibTransactions)
            Return True
        Catch ex As Exception
            MsgBox("Updating database failed! Please try again", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
End Class
Public Class UniqueModelsClass
    Dim taUniqueModels As New TransactionsDataSetTableAdapters.UniqueModelsTableAdapter
    Public dtUniqueModels As New TransactionsDataSet.UniqueModelsDataTable

    Public Sub New()
        taUniqueModels.ClearBeforeFill = True
        ' The key on ModelID lets callers look up a model with dtUniqueModels.Rows.Find(modelID).
        dtUniqueModels.PrimaryKey = {dtUniqueModels.ModelIDColumn}

    End Sub
    Public Function LoadUniqueModels(ScannerModuleID As Byte) As Boolean
        Try
            taUniqueModels.FillByDistinctModelID(dtUniqueModels, ScannerModuleID)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
End Class
Public Class ViewParamsClass
    Public dsViewParams As New MainStorageDataSet
    ''' <summary>
    ''' The dataset, adapter and table are public here, so callers can also use the adapter
    ''' directly.
    ''' </summary>
    Public taViewParams As New MainStorageDataSetTableAdapters.ViewParamsTableAdapter
    Public dtViewParams As New MainStorageDataSet.ViewParamsDataTable
    Public Sub New()
        ' Set before any query, so this adapter reads and writes the database named by the
        ' settings value.
        taViewParams.Connection.ConnectionString = My.Settings.AppDbMainStorageConnString
        taViewParams.ClearBeforeFill = True
        ' A composite key allows one row per parameter name per view and supports Rows.Find with a
        ' view ID and a parameter name.
        dtViewParams.PrimaryKey = {dtViewParams.ViewAutoIDColumn, dtViewParams.ParamNameColumn}
    End Sub
    ''' <summary>
    ''' This overload loads the parameters of every view, while the overload taking ViewAutoID
    ''' replaces the table with that single view's rows.
    ''' </summary>
    Public Function LoadViewParams() As Boolean
        Try
            taViewParams.Fill(dtViewParams)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    Public Function LoadViewParams(ViewAutoID As Long) As Boolean
        Try
            taViewParams.FillByViewAutoID(dtViewParams, ViewAutoID)
            Return True
        Catch ex As Exception
            MsgBox("Loading data from database failed !", MsgBoxStyle.Critical, My.Application.Info.Title)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Deletes in the database only; the rows in dtViewParams remain until the next load.
    ''' </summary>
    Public Function PurgeViewParams(ViewAutoID As Long) As Boolean
        Try
            taViewParams.DeleteByViewAutoID(ViewAutoID)
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Unlike the other Update methods, this one shows the raw exception text.
    ''' </summary>
    Public Function UpdateViewParams() As Boolean
        Try
            taViewParams.Update(dtViewParams)
            Return True
        Catch ex As Exception
            MsgBox("Internal sql error:" & ex.ToString)
            Return False
        End Try
    End Function
End Class
#End Region

#Region " Resource classes for localization "
''' <summary>
''' Each ListBox item holds a key and a text joined by Sep; the constructor splits them into two
''' parallel lists so that GetResource can map a key to its text.
''' </summary>
Public Class ListBoxResourceHelper
#Region "Fields"
    Dim arrayKey As New ArrayList
    Dim arrayText As New ArrayList
    Public SourceListBox As ListBox
    Public Sep As Char
    Public ThrowEx As Boolean
#End Region

#Region "C'tor"
    ''' <summary>
    ''' Initialize runs only here, so changes to the ListBox items or to Sep after construction are
    ''' not reflected in lookups.
    ''' </summary>
    Public Sub New(ByVal SourceListbox As ListBox, Optional ByVal Sep As Char = "|"c, Optional ByVal ThrowEx As Boolean = False)
        Me.SourceListBox = SourceListbox
        Me.Sep = Sep
        Me.ThrowEx = ThrowEx
        Initialize()
    End Sub
#End Region

#Region "Methods"
    Private Sub Initialize()
        If SourceListBox Is Nothing Then Return
        arrayKey.Clear()
        arrayText.Clear()

        ' Every item must be a String, or the loop variable's conversion fails.
        For Each item As String In SourceListBox.Items

            ' For the item "OK | Accept", the key is "OK" and the text is "Accept" after trimming.
            ' With "A|B|C", the text is "B" and "C" is dropped. An item with no separator makes
            ' index 1 throw, which fails the constructor.
            Dim Key As String = item.Split(Sep)(0)
            Dim Text As String = item.Split(Sep)(1)

            arrayKey.Add(Key.Trim)
            arrayText.Add(Text.Trim)

        Next
    End Sub
#End Region

#Region "Publics"
    Public Function GetResource(ByVal Key As String) As String

        ' IndexOf compares exactly and is case-sensitive, and the argument is not trimmed, so "
        ' OK" does not match the stored "OK". When keys are duplicated, the first one wins.
        Dim i As Integer = arrayKey.IndexOf(Key)

        ' A missing key gives an empty string unless ThrowEx was set in the constructor.
        If i = -1 Then
            If ThrowEx Then Throw New Exception("Key not found")
            Return String.Empty
        End If

        Return CStr(arrayText(i))
    End Function
#End Region

End Class
#End Region

''' <summary>
''' Implements the manual sorting of items by columns.
''' </summary>
Public Class ListViewItemComparer
    Implements IComparer

    ''' <summary>
    ''' Index into SubItems; 0 is the item's own text, which is why the parameterless constructor
    ''' sorts by the first column.
    ''' </summary>
    Private col As Integer

    Public Sub New()
        col = 0
    End Sub
    Public Sub New(ByVal column As Integer)
        col = column
    End Sub
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        ' The comparison is of text, not numbers, so "10" sorts before "9". Order is ascending
        ' only, and a column index beyond an item's SubItems throws.
        Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
    End Function
End Class
