''' <summary>
''' For Mono only: Mono's DataGridView raises no RowValidating or RowValidated, never reports the
''' current row as dirty, and commits a row as it is left with no DataError when the data source
''' refuses it (an empty or taken key). Here leaving a row raises RowValidating, with
''' IsCurrentRowDirty True while the row holds uncommitted values, commits the row, reports a
''' refusal through DataError and then raises RowValidated, as the .NET grid does. The caret and
''' the selection stay in the row when a handler cancels. On .NET it is a plain DataGridView.
''' </summary>
Friend Class MonoDataGridView
    Inherits DataGridView

    Private Shared ReadOnly CellDirty As Reflection.FieldInfo = If(Type.GetType("Mono.Runtime") Is Nothing, Nothing,
        GetType(DataGridView).GetField("isCurrentCellDirty", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance))
    Private Shared ReadOnly ListPosition As Reflection.FieldInfo =
        GetType(CurrencyManager).GetField("listposition", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)

    ' True while Mono's own move runs: the hops it makes inside it (to the placeholder after an edit,
    ' or following the binding position) are not the user leaving the row.
    Private Moving As Boolean
    ' True when a handler kept the caret in the row it was leaving.
    Private Kept As Boolean
    ' True while the row for the placeholder is being added to the list.
    Private Adding As Boolean

    Protected Overrides Function SetCurrentCellAddressCore(columnIndex As Integer, rowIndex As Integer, setAnchorCellAddress As Boolean, validateCurrentCell As Boolean, throughMouseClick As Boolean) As Boolean
        If Adding Then Return False
        If CellDirty Is Nothing OrElse Moving Then Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Dim Pending As DataRowView = If(CurrentCell Is Nothing, Nothing, TryCast(CurrentRow.DataBoundItem, DataRowView))
        If Pending IsNot Nothing AndAlso rowIndex <> CurrentCell.RowIndex AndAlso (Pending.IsNew Or Pending.IsEdit) Then
            Kept = Not LeaveRow(Pending, rowIndex)
            If Kept Then Return False
        End If
        Moving = True
        Try
            ' Mono's grid would add the data row on entering its placeholder and commit it empty; the
            ' row is added here instead, taking the placeholder's index. While the grid is catching up
            ' with its list, the caret goes to the list's current row instead.
            If rowIndex >= 0 AndAlso rowIndex = NewRowIndex AndAlso DataSource IsNot Nothing Then
                Dim List As BindingManagerBase = BindingContext(DataSource, DataMember)
                If List.Count = NewRowIndex Then
                    ' In an empty list the binding moves onto the added row before the grid lists
                    ' it; that hop would take the placeholder for the new row, so it is skipped.
                    Adding = True
                    Try
                        List.AddNew()
                    Finally
                        Adding = False
                    End Try
                Else
                    rowIndex = List.Position
                    If rowIndex < 0 Then columnIndex = -1
                    ' Rows not listed yet (a list filled afresh): the grid moves when it lists them.
                    If rowIndex >= NewRowIndex Then Return False
                End If
            End If
            Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
        Finally
            Moving = False
        End Try
    End Function

    ''' <summary>Validates and commits Pending, the current row's uncommitted values, before the caret
    ''' goes to Target; a new row left untouched is dropped, as the .NET grid drops its placeholder
    ''' (Target follows).</summary>
    Private Function LeaveRow(ByVal Pending As DataRowView, ByRef Target As Integer) As Boolean
        Dim Left As New DataGridViewCellCancelEventArgs(CurrentCell.ColumnIndex, CurrentCell.RowIndex)
        Moving = True
        Dim Ended As Boolean = Not IsCurrentCellInEditMode OrElse EndEdit()
        Moving = False
        If Not Ended Then Return False
        Dim Untouched As Boolean = Pending.IsNew AndAlso
            Pending.Row.Table.Columns.Cast(Of DataColumn).All(Function(c) Convert.ToString(Pending(c.Ordinal)) = Convert.ToString(c.DefaultValue))
        CellDirty.SetValue(Me, Not Untouched)
        OnRowValidating(Left)
        CellDirty.SetValue(Me, False)
        If Left.Cancel Then Return False
        Dim List As CurrencyManager = BindingContext(DataSource, DataMember)
        Moving = True
        Try
            If Untouched Then
                ' The caret leaves first: Mono's grid keeps it on a row it takes away.
                MyBase.SetCurrentCellAddressCore(-1, -1, False, False, False)
                Pending.CancelEdit()
                ' Mono's list keeps its position on the last row when that is taken away, and the
                ' grid may miss that it went, so the rows are listed afresh.
                If List.Position >= List.Count Then ListPosition.SetValue(List, List.Count - 1)
                List.Refresh()
                If Target > Left.RowIndex Then Target -= 1
            Else
                Dim WasNew As Boolean = Pending.IsNew
                Pending.EndEdit()
                ' Mono's grid lists a committed new row a second time, so the rows are listed afresh.
                If WasNew Then List.Refresh()
            End If
        Catch ex As Exception When TypeOf ex Is DataException Or TypeOf ex Is ArgumentException
            Dim Refused As New DataGridViewDataErrorEventArgs(ex, Left.ColumnIndex, Left.RowIndex, DataGridViewDataErrorContexts.Commit)
            OnDataError(False, Refused)
            If Refused.Cancel Then Return False
        Finally
            Moving = False
        End Try
        OnRowValidated(New DataGridViewCellEventArgs(Left.ColumnIndex, Left.RowIndex))
        Return True
    End Function

    ''' <summary>Mono's grid keeps listening to its list once disposed, and then the open grids on the
    ''' same table miss removed rows, so it lets go of it here (an uncommitted row is not validated).</summary>
    Protected Overrides Sub Dispose(disposing As Boolean)
        Moving = True
        If disposing Then DataSource = Nothing
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        ' Mono's grid selects the clicked row even when the caret stayed behind.
        If Kept AndAlso CurrentRow IsNot Nothing Then ClearSelection() : CurrentRow.Selected = True
        Kept = False
    End Sub

End Class
