' Shows a grid of worksheet models bound to dtLiveScanModels and a preview grid bound to
' bindingSource1, styled from the preview engine's mapping table. Load binds the columns and
' restores the toolbar toggles while EventLock holds back the formatting and edit handlers. Shown
' then creates and starts the list and preview engines, and FormClosing terminates them. Selecting
' a row passes its model ID to the preview engine. Edits, removals and toggles that change what
' should be scanned first delete stored entries where needed, then set ExecRqTrScanAll to request
' a full scan.
Imports SolnoLix.ServiceMasterData
Imports BizControls

Public Class ScannerForm

#Region "Declarations"
    ''' <summary>
    ''' Most models the free edition may hold: with 8 or more rows the new-sheet and add-sheets
    ''' buttons show a message instead of opening their dialogs.
    ''' </summary>
    Friend Const SheetsFreeLimit As Integer = 8

#Region "Form level objects"
#Region "Booleans"
    ''' <summary>
    ''' Starts True so that cell formatting and value-change handlers do nothing while Load fills
    ''' the grid; Load clears it as its last step.
    ''' </summary>
    Private EventLock As Boolean = True
#End Region
#End Region

    ''' <summary>
    ''' Folder, full path and sheet of the row most recently opened, or of the folder most recently
    ''' opened.
    ''' </summary>
    Dim SelFilePath As String
    Dim SelSheet As String
    Dim SelFolder As String
    Public WithEvents bindingSource1 As New BindingSource
    Private ListEngine As ScannerListEngine
    Private PreviewEngine As ScannerPreviewEngine

    ''' <summary>
    ''' Renderer for the main toolstrip; Load sets its top and bottom colours both to white, so the
    ''' bar is painted flat white.
    ''' </summary>
    Private mmRenderer As New ToolStripBizRenderer

#End Region

    Private Sub ScannerForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ToolStripMain.Renderer = mmRenderer
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With

        Dim AppSets As My.MySettings = My.Settings

        ' The designer texts hold two labels separated by "|": the first for the checked state,
        ' the second for unchecked. They must be saved here, before UseModuleButtonsStateUpdate
        ' overwrites Text with one half.
        tsbtnUseModuleTag = tsbtnUseModule.Text
        tsbtnAutoScanTag = tsbtnAutoScan.Text
        UseModuleButtonsStateUpdate()

        ' If this changes the button state, the CheckedChanged handler runs, but the setting
        ' already equals the button, so no entries are deleted and no scan is requested.
        tsbtnUseModule.Checked = AppSets.p_UseModuleScanner

        ' Auto mode is switched on at every load, whatever was saved before.
        AppSets.ScannerAutoMode = True
        tsbtnAutoScan.Checked = AppSets.ScannerAutoMode

        With DataGridView1
            .AutoGenerateColumns = False


            ' Grid columns are mapped by hand to table fields because AutoGenerateColumns is off;
            ' the Sheet column reads the "Worksheet" field.
            ModelID.DataPropertyName = "ModelAutoID"
            ModelID.Visible = True
            Folder.DataPropertyName = "Folder"
            Workbook.DataPropertyName = "Workbook"
            Sheet.DataPropertyName = "Worksheet"
            Use.DataPropertyName = "InUse"
            Modified.DataPropertyName = "DateModified"
            Scanned.DataPropertyName = "DateScanned"
            PeriodsCount.DataPropertyName = "PeriodsCount"
            EntriesCount.DataPropertyName = "EntriesCount"
            HeadersCount.DataPropertyName = "HeadersCount"
            Available.DataPropertyName = "Available"
            ' Available and ErrorCode stay hidden but are still read by CellFormatting to colour
            ' the row.
            Available.Visible = False
            ErrorCode.DataPropertyName = "StatusCode"
            ErrorCode.Visible = False

            Status.DataPropertyName = "StatusDescription"
            .DataSource = dtLiveScanModels
        End With

        With DataGridView2
            ' Designer columns are cleared so the preview grid builds its columns from whatever
            ' table the binding source carries.
            .Columns.Clear()

            .AutoGenerateColumns = True
            .DataSource = bindingSource1
        End With

        EventLock = False

    End Sub

    Private Sub ScannerForm_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        ' The engines take the form itself, so they are created only once the form is shown, after
        ' Load has bound both grids.
        ListEngine = New ScannerListEngine(Me)
        PreviewEngine = New ScannerPreviewEngine(Me)

        ListEngine.Start()
        PreviewEngine.Start()

    End Sub

    Private Sub ScannerForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ListEngine IsNot Nothing Then
            ListEngine.Terminate()
        End If

        If PreviewEngine IsNot Nothing Then
            PreviewEngine.Terminate()
        End If

        ' Resets the main window's status text to the ready message when this form closes.
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

    End Sub

    Private Sub bindingSource1_DataSourceChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bindingSource1.DataSourceChanged

        Dim PreviewGrid As DataGridView = DataGridView2
        ' Mono's grid keeps its old columns when the binding source gets another table: bind again.
        PreviewGrid.DataSource = Nothing : PreviewGrid.DataSource = bindingSource1

        Dim ColInt As Int32
        ' Each grid column at position i is styled from row i of the reader's mapping table, so
        ' that table needs at least as many rows as the grid has columns.
        Dim ColCount As Int32 = PreviewGrid.Columns.Count
        Dim RowInt As Int32

        If ColCount > 0 Then
            For ColInt = 0 To ColCount - 1
                ' Columns whose header flag HdrFound is false are hidden.
                If CBool(PreviewEngine.PreviewExcelReader.dtMapping(ColInt).Item("HdrFound")) Then
                    PreviewGrid.Columns(ColInt).Visible = True
                Else
                    PreviewGrid.Columns(ColInt).Visible = False
                End If
            Next

            For ColInt = 0 To ColCount - 1
                With PreviewGrid.Columns(ColInt)
                    .HeaderText = CStr(PreviewEngine.PreviewExcelReader.dtMapping(ColInt).Item("HdrCustom"))

                    ' Numeric columns show thousands-grouped integers, show a null as "0" and
                    ' cannot be sorted; other columns are left-aligned on a GhostWhite background.
                    If CBool(PreviewEngine.PreviewExcelReader.dtMapping(ColInt).Item("DataNumeric")) Then
                        .DefaultCellStyle.Format = "N0"
                        .DefaultCellStyle.NullValue = "0"
                        .DefaultCellStyle.BackColor = Color.White
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                        .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                        .SortMode = DataGridViewColumnSortMode.NotSortable
                    Else
                        .DefaultCellStyle.BackColor = Color.GhostWhite
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                        .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    End If
                End With
            Next

            ' Numbers the row headers from 1, so the second row is labelled "2".
            For RowInt = 0 To PreviewGrid.Rows.Count - 1
                PreviewGrid.Rows(RowInt).HeaderCell.Value = CStr(RowInt + 1)
            Next
        End If

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Header clicks have a row or column index of -1 and are ignored.
        If e.RowIndex > -1 And e.ColumnIndex > -1 Then
            OpenWbk(e.RowIndex)
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown

        Select Case e.KeyCode
            Case Keys.A

            Case Keys.Delete
                ' Goes through the toolbar button so Delete follows the same removal path.
                tsbtnRemoveSheet.PerformClick()
            Case Keys.Enter
                ' Stops the grid from moving to the next row before the selected row is opened.
                e.SuppressKeyPress = True
                OpenWbk()
            Case Keys.U

        End Select
    End Sub
    Private Sub DataGridView1_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        If EventLock = True Then
            Exit Sub
        End If

        ' Both start as the empty colour; only the Status and Use cases assign ThisCellForeColor,
        ' so for every other column the comparison below exits early.
        Dim CurrentCellForeColor As Color = Nothing
        Dim ThisCellForeColor As Color = Nothing
        Dim ThisRow As DataGridViewRow = DataGridView1.Rows(e.RowIndex)

        Select Case e.ColumnIndex
            Case Status.Index, Use.Index
                ' Row colour rule: gray when the model is not in use, red when in use but it has a
                ' non-zero status code or is not available, black otherwise.
                If Not CBool(DataGridView1(Use.Index, e.RowIndex).Value) Then
                    ThisCellForeColor = Color.Gray
                Else
                    If CInt(DataGridView1(ErrorCode.Index, e.RowIndex).Value) <> 0 Or _
                       Not CBool(DataGridView1(Available.Index, e.RowIndex).Value) Then
                        ThisCellForeColor = Color.Red
                    Else
                        ThisCellForeColor = Color.Black
                    End If
                End If
            Case Scanned.Index
                ' 1 January 1900 marks a model that has never been scanned and is shown as "---".
                If CDate(e.Value) = #1/1/1900# Then
                    e.Value = "---"
                End If
            Case Folder.Index
                ' "...\" marks the application's database folder; it is shown as a resource label
                ' here and resolved to AppDbFolder when opening.
                If CStr(e.Value) = "...\" Then
                    e.Value = My.Resources.ScannerDBFolderTag
                End If
            Case ModelID.Index
                ' A model ID of 12 is shown as "#12".
                e.Value = "#" & CStr(e.Value)
        End Select

        If ThisCellForeColor = CurrentCellForeColor Then
            Exit Sub
        End If

        ' Black resets the row to the empty colour, so the grid's default fore colour applies
        ' instead.
        If ThisCellForeColor = Color.Black Then
            ThisRow.DefaultCellStyle.ForeColor = CurrentCellForeColor
        Else
            ThisRow.DefaultCellStyle.ForeColor = ThisCellForeColor
        End If
    End Sub
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        ' Commits a Use checkbox at once, so CellValueChanged fires on the click itself rather
        ' than when the cell loses focus.
        If DataGridView1.CurrentCell.ColumnIndex = Use.Index Then
            DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged

        If EventLock Then
            Exit Sub
        End If

        If e.ColumnIndex = Use.Index Then
            ' Taking a model out of use deletes its stored entries; in both directions a full scan
            ' is requested.
            If Not CBool(DataGridView1(Use.Index, e.RowIndex).Value) Then
                Dim SelModelID As Long = CLng(DataGridView1(ModelID.Index, e.RowIndex).Value)
                Dim entgen As New ScannerEntriesGenerator(Nothing, Nothing)
                entgen.DeleteEntriesByModel(SelModelID)
                entgen = Nothing
            End If
            ExecRqTrScanAll = True
        End If

    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.SelectionChanged

        If DataGridView1.SelectedRows.Count > 0 Then
            If PreviewEngine IsNot Nothing Then
                ' The preview engine is told which model to preview; with no selection the preview
                ' grid is hidden.
                PreviewEngine.SelModelId = CLng(DataGridView1.SelectedRows(0).Cells(ModelID.Index).Value)
            End If
            DataGridView2.Visible = True
        Else
            DataGridView2.Visible = False
        End If

    End Sub

    Private Sub DataGridView2_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView2.CellFormatting
        If EventLock = True Then
            Exit Sub
        End If

        ' When the preview engine reports code 7, only the cell at its ErrorCol and ErrorRow gets
        ' a red background.
        If PreviewEngine.ErrorCode = 7 Then
            With DataGridView2
                If e.ColumnIndex = PreviewEngine.ErrorCol And e.RowIndex = PreviewEngine.ErrorRow Then
                    e.CellStyle.BackColor = Color.Red
                End If
            End With
        End If

    End Sub

    Private Sub DataGridView2_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView2.SelectionChanged

    End Sub

    Private Sub tsbtnOpenWbk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnOpenWbk.Click
        OpenWbk()
    End Sub

    ''' <summary>
    ''' Row -1 means use the first selected row; any other out-of-range index, or no selection,
    ''' returns without opening anything.
    ''' </summary>
    Private Sub OpenWbk(Optional ByVal Row As Int32 = -1)

        Dim ThisRow As DataGridViewRow = Nothing

        If Row = -1 Then
            If DataGridView1.SelectedRows.Count = 0 Then
                Exit Sub
            Else
                ThisRow = DataGridView1.SelectedRows.Item(0)
            End If
        Else
            If Row > -1 And Row < DataGridView1.Rows.Count Then
                ThisRow = DataGridView1.Rows.Item(Row)
            Else
                Exit Sub
            End If
        End If

        With ThisRow
            ' Cells are looked up by grid column name. With folder "C:\Models" and workbook
            ' "a.xlsx", the path passed on is "C:\Models\a.xlsx".
            SelFolder = CStr(.Cells("Folder").Value)
            If SelFolder = "...\" Then
                SelFolder = My.Settings.AppDbFolder
            End If
            SelFilePath = SelFolder & "\" & CStr(.Cells("Workbook").Value)
            SelSheet = CStr(.Cells("Sheet").Value)
        End With

        OpenExcelProcess(SelFilePath, SelSheet)

    End Sub

    Private Sub tsbtnOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnOpenFolder.Click
        Try
            If DataGridView1.SelectedRows.Count > 0 Then
                With DataGridView1.SelectedRows(0)
                    ' Any exception raised while reading the cell or opening the folder is caught
                    ' and ignored, so on failure the button does nothing.
                    SelFolder = .Cells("Folder").Value.ToString
                    If SelFolder = "...\" Then
                        SelFolder = My.Settings.AppDbFolder
                    End If
                End With

                OpenFolderProcess(SelFolder)
            End If
        Catch

        End Try

    End Sub

    Private Sub tsbtnNewSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnNewSheet.Click
        ' With 7 model rows the wizard opens; with 8 the free-limit message is shown.
        If AppEdition = AppEditionEnum.FREE AndAlso dtLiveScanModels.Rows.Count >= SheetsFreeLimit Then
            MsgBox(My.Resources.XlSyncFreeLimitReached, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            AssumptionSheetWizard.ShowDialog(Me)
        End If
    End Sub

    Private Sub tsbtnAddSheets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddSheets.Click
        If AppEdition = AppEditionEnum.FREE AndAlso dtLiveScanModels.Rows.Count >= SheetsFreeLimit Then
            MsgBox(My.Resources.XlSyncFreeLimitReached, MsgBoxStyle.Information, My.Application.Info.Title)
        Else
            AddSheetsForm.ShowDialog(Me)
        End If
    End Sub

    Private Sub tsbtnRemoveSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnRemoveSheet.Click
        With DataGridView1
            If .SelectedRows.Count > 0 Then
                ' Saves the index before deleting. If the last row was removed (for example index
                ' 4 of 5, leaving 4 rows), the row above it is selected.
                Dim SelectedIndex As Int32 = .SelectedRows(0).Index
                ' The bound row itself is deleted: Mono's Rows.Remove leaves the table row in place.
                CType(.SelectedRows(0).DataBoundItem, DataRowView).Delete()
                If SelectedIndex = .Rows.Count And SelectedIndex > 0 Then
                    SelectedIndex = SelectedIndex - 1
                    .Rows(SelectedIndex).Selected = True
                End If

                ' After the delete, the changes are persisted, the module integrity test is run,
                ' entries for deleted worksheets are checked and a full scan is requested, in that
                ' order.
                ServiceMasterData.PersistChangesInLiveScanModels(False)
                MainWindow.IntegrityEng.TestXlSyncModule()

                Dim entgen As New ScannerEntriesGenerator(Nothing, Nothing)
                entgen.CheckEntriesForDeletedWorksheets()
                entgen = Nothing

                ExecRqTrScanAll = True
            End If
        End With
    End Sub

    Private Sub tsbtnScanNow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnScanNow.Click
        ExecRqTrScanAll = True

    End Sub

    Private Sub tsbtnAutoScan_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnAutoScan.CheckedChanged

        UseModuleButtonsStateUpdate()

        ' Writes the setting only when it differs from the button, which is the case when the user
        ' clicked the button.
        If My.Settings.ScannerAutoMode = Not tsbtnAutoScan.Checked Then
            My.Settings.ScannerAutoMode = tsbtnAutoScan.Checked
        End If

    End Sub

    Private Sub tsbtnUseModule_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnUseModule.CheckedChanged
        UseModuleButtonsStateUpdate()

        ' Changing this mode deletes all XlSync entries and requests a full scan, so the stored
        ' entries are rebuilt under the new mode.
        If My.Settings.p_UseModuleScanner = Not tsbtnUseModule.Checked Then
            My.Settings.p_UseModuleScanner = tsbtnUseModule.Checked

            Dim entgen As New ScannerEntriesGenerator(Nothing, Nothing)
            entgen.DeleteAllXlSyncEntries()
            entgen = Nothing

            ExecRqTrScanAll = True

        End If

    End Sub

    Private Sub UseModuleButtonsStateUpdate()
        If tsbtnUseModule.Checked Then
            tsbtnUseModule.Text = tsbtnUseModuleTag.ToString.Split("|"c)(0)
            tsbtnUseModule.ForeColor = Nothing
        Else
            tsbtnUseModule.Text = tsbtnUseModuleTag.ToString.Split("|"c)(1)
            tsbtnUseModule.ForeColor = Color.Gray
        End If
        If tsbtnAutoScan.Checked Then
            tsbtnAutoScan.Text = tsbtnAutoScanTag.ToString.Split("|"c)(0)
            tsbtnAutoScan.ForeColor = Nothing
        Else
            tsbtnAutoScan.Text = tsbtnAutoScanTag.ToString.Split("|"c)(1)
            tsbtnAutoScan.ForeColor = Color.Gray
        End If

        ' Auto-scan and scan-now are available only while the module is in use.
        tsbtnAutoScan.Enabled = tsbtnUseModule.Checked
        tsbtnScanNow.Enabled = tsbtnUseModule.Checked
    End Sub

    Private tsbtnUseModuleTag As String
    Private tsbtnAutoScanTag As String

    Private Sub DataGridView1_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView1.MouseEnter
        ' Hovering gives the grid focus, so keys and the mouse wheel act on it without a click
        ' first.
        DataGridView1.Focus()
    End Sub

    Private Sub DataGridView2_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView2.MouseEnter
        DataGridView2.Focus()
    End Sub


End Class
