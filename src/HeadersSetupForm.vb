Imports GemBox
Imports GemBox.Spreadsheet

Partial Public Class HeadersSetupForm : Inherits System.Windows.Forms.Form
    '
    'Data ready to export back
    Public TableCustomHeadersOutputSet As String = ""
    '
    'Arrays for DataGridView
    Private TableFields() As String
    Private TableFieldOblig() As String
    Private TableDefHeaders() As String
    Private TableCustomHeaders() As String
    '
    'Some flags used in processing
    Private FieldEdited As Boolean = False
    '
    Private TableFieldsMax As Integer
    '
    'control link
    Private frm As ImportFromExcelWizard = Nothing
    '
    Public Overloads Sub Show(ByVal form As ImportFromExcelWizard)
        ' Only this modeless path sets the wizard link. After ShowDialog it stays Nothing and no
        ' change notices are sent.
        frm = form
        Me.Show()
    End Sub
    '
    Public Overloads Function ShowDialog(ByVal TableFieldsSet As String, _
                                         ByVal TableFieldObligSet As String, _
                                         ByVal TableDefHeadersSet As String, _
                                         ByRef TableCustomHeadersSet As String) As System.Windows.Forms.DialogResult
        '
        'Field set is sent in four sequential strings:
        '<TableFieldsSet> - just field names as stored in the database
        '<TableFieldObligSet> - are the fields obligatory to fill in (TRUE for obligatory
        '<TableDefHeadersSet> - default field headers (what are displayed in a grid and what must we match the source with
        '<TableCustomHeadersSet> - custom field headers as saved by user before
        'Let's extract all those fields
        '
        TableFields = TableFieldsSet.Split("|")
        TableFieldOblig = TableFieldObligSet.Split("|")
        TableDefHeaders = TableDefHeadersSet.Split("|")
        TableCustomHeaders = TableCustomHeadersSet.Split("|")
        ' The row count comes from the field names alone. The other three sets must have at least
        ' as many "|"-separated parts, or filling the grid throws IndexOutOfRangeException.
        ' Splitting an empty string still gives one element, so one row.
        TableFieldsMax = UBound(TableFields) + 1
        '
        'Finally, ask user for the needed configuration and return the result
        TableCustomHeadersOutputSet = TableCustomHeadersSet
        Dim Result = Me.ShowDialog
        If Result = Windows.Forms.DialogResult.OK Then
            ' The ByRef argument is overwritten only on OK. Cancel leaves the caller's string
            ' untouched.
            TableCustomHeadersSet = TableCustomHeadersOutputSet
        End If
        '
        'End function
        Return Result
    End Function
    '
    Private Sub HeadersSetupForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '
        'Adjust controls
        SplitContainer1.Panel1Collapsed = Not Me.Modal
        ' OK, Cancel and the title panel appear only when shown modally. In modeless use, the
        ' headers are read through ReturnHeaders.
        btnOK.Visible = Me.Modal
        btnCancel.Visible = Me.Modal
        '
        'Form styles
        If Me.Modal Then
            ' Nothing gives Color.Empty, which restores the default background.
            Me.BackColor = Nothing
        Else
            Me.BackColor = Color.White
        End If
        '
        'Setup the DataGridView
        With DataGridViewFields
            .ColumnHeadersVisible = True
            Me.SystemFieldNamesCol.Visible = False
            Me.SystemFieldNamesCol.ReadOnly = True
            Me.ObligatoryFieldsCol.Visible = True
            Me.ObligatoryFieldsCol.ReadOnly = True
            '
            Me.DefHeadersCol.Visible = True
            Me.DefHeadersCol.ReadOnly = True
            '
            Me.CustomHeadersCol.Visible = True
            Me.CustomHeadersCol.ReadOnly = False
            '
            'Setup grid
            .Rows.Clear()
            '
            'Add values
            For I = 0 To TableFieldsMax - 1
                Dim ObligatoryTXT As String
                ' Convert.ToBoolean accepts only "True" or "False" (any case, surrounding spaces
                ' ignored). Any other text, including an empty part, throws FormatException.
                If Convert.ToBoolean(TableFieldOblig(I)) Then
                    ObligatoryTXT = "*"
                Else
                    ObligatoryTXT = ""
                End If
                ' Values follow the designer column order: system name, obligatory mark, default
                ' header, custom header.
                .Rows.Add(New Object() {TableFields(I), ObligatoryTXT, TableDefHeaders(I), TableCustomHeaders(I)})
                .Rows(I).Cells(Me.CustomHeadersCol.Name).ToolTipText = TableDefHeaders(I)
            Next
            '
        End With
        '
        '
    End Sub
    '
    Public Sub ReloadHeaders(ByVal TableFieldsSet As String, _
                             ByVal TableFieldObligSet As String, _
                             ByVal TableDefHeadersSet As String, _
                             ByRef TableCustomHeadersSet As String)
        '
        'Field set is sent in four sequential strings:
        '<TableFieldsSet> - just field names as stored in the database
        '<TableFieldObligSet> - are the fields obligatory to fill in (TRUE for obligatory
        '<TableDefHeadersSet> - default field headers (what are displayed in a grid and what must we match the source with
        '<TableCustomHeadersSet> - custom field headers as saved by user before
        'Let's extract all those fields
        '
        TableFields = TableFieldsSet.Split("|")
        TableFieldOblig = TableFieldObligSet.Split("|")
        TableDefHeaders = TableDefHeadersSet.Split("|")
        TableCustomHeaders = TableCustomHeadersSet.Split("|")
        TableFieldsMax = UBound(TableFields) + 1
        '
        'Setup the DataGridView
        With DataGridViewFields
            .Rows.Clear()
            '
            'Add values
            For I = 0 To TableFieldsMax - 1
                Dim ObligatoryTXT As String
                If Convert.ToBoolean(TableFieldOblig(I)) Then
                    ObligatoryTXT = "*"
                Else
                    ObligatoryTXT = ""
                End If
                .Rows.Add(New Object() {TableFields(I), ObligatoryTXT, TableDefHeaders(I), TableCustomHeaders(I)})
                .Rows(I).Cells(Me.CustomHeadersCol.Name).ToolTipText = TableDefHeaders(I)
            Next
            '
        End With
    End Sub
    '
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ReturnHeaders()
        ' Headers are collected before DialogResult is set, so the output is ready when ShowDialog
        ' returns.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    '
    Public Function ReturnHeaders() As Boolean
        ' Without an edit, the output string is left as it was and False is returned. A successful
        ' rebuild clears the flag, so a second call returns False until the next edit or reset.
        If FieldEdited Then
            FieldEdited = False
            Me.TableCustomHeadersOutputSet = ""
            With My.Settings
                With Me.DataGridViewFields
                    For I = 0 To TableFieldsMax - 1
                        ' An empty cell still adds its separator, so each position keeps matching
                        ' its field index.
                        Me.TableCustomHeadersOutputSet &= "|" & CStr(.Rows(I).Cells(Me.CustomHeadersCol.Name).Value)
                    Next
                End With
            End With
            ' Drops the leading "|" added before every value. For example, "|Name|Qty" becomes
            ' "Name|Qty".
            Me.TableCustomHeadersOutputSet = Mid(Me.TableCustomHeadersOutputSet, 2)
            Return True
        Else
            Return False
        End If
        '
    End Function
    '
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '
    Private Sub btnReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReset.Click
        '
        With Me.DataGridViewFields
            '
            Me.FieldEdited = True
            '
            'Setup grid
            .Rows.Clear()
            '
            'Add values
            For I = 0 To TableFieldsMax - 1
                Dim ObligatoryTXT As String
                If Convert.ToBoolean(TableFieldOblig(I)) Then
                    ObligatoryTXT = "*"
                Else
                    ObligatoryTXT = ""
                End If
                ' Reset copies each default header into the custom column. It marks the grid as
                ' edited so ReturnHeaders rebuilds the output.
                .Rows.Add(New Object() {TableFields(I), ObligatoryTXT, TableDefHeaders(I), TableDefHeaders(I)})
                .Rows(I).Cells(Me.CustomHeadersCol.Name).ToolTipText = TableDefHeaders(I)
            Next
            '
        End With
        If Not frm Is Nothing Then frm.HeadersModified()
    End Sub
    '
    Private Sub DataGridViewFields_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewFields.CellClick
        'Open a cell to type custom header text 
        If e.ColumnIndex > -1 And e.RowIndex > -1 Then
            ' A click on any cell moves editing to that row's custom header, the only editable
            ' column.
            DataGridViewFields.CurrentCell = DataGridViewFields.CurrentRow.Cells(Me.CustomHeadersCol.Name)
            DataGridViewFields.BeginEdit(True)
        End If
    End Sub
    '
    Private Sub DataGridViewFields_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewFields.CellEndEdit
        '
        'A cell change
        Me.FieldEdited = True
        If Not frm Is Nothing Then frm.HeadersModified()
    End Sub
    '
    Private Sub DataGridViewFields_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewFields.SelectionChanged
        '
        DataGridViewFields.ClearSelection()
        '
    End Sub
    '
End Class
