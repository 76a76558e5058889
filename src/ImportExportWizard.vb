' A multi-page wizard collects an action (text import, text export or Excel import), a program
' module, a file path, a separator and header options, then either a field mapping or an export
' field order, and runs the matching ImportExportEngine method. UpdateControls runs whenever the
' tab page or a selection changes, reads the user's choices into ActionIndex and ModuleIndex, and
' sets the buttons for the page. ShownPages, built from ActionIndex, makes Back and Forward skip
' the page that does not apply to the action. PrepareMapping fills the parallel field arrays and
' the mapping controls, and btnOK_Click turns them into MappingArray and CurrencyMultiple before
' calling the engine. Excel import instead ends the wizard at page 2, and FormClosed hands over to
' ImportFromExcelWizard.
Imports System.Data.SqlServerCe
Imports System.Text.RegularExpressions
Imports System.IO
Imports System.IO.Path
Imports BizCtrlsLib
Imports BizCtrlsLib.ADODBConnection
Imports BizCtrlsLib.CommonFunctions
Imports BizCtrlsLib.DataTypes
Imports System.Deployment.Application
Imports GemBox.Spreadsheet
Imports System.Reflection
Imports System.ComponentModel

Partial Public Class ImportExportWizard
    ''' <summary>
    ''' Holds the ListBox1 index once the user leaves page 0, so a code passed to ShowDialog only
    ''' matters before that. SetShownPages treats -1 the same as import.
    ''' </summary>
    Private ActionIndex As Integer = -1 '0=import,1=export,2=import from Excel
    ''' <summary>
    ''' Holds the CheckedListBox1 item index. The value 4 is also used, and selects the
    ''' report-template settings and engine calls.
    ''' </summary>
    Private ModuleIndex As Integer = -1 'program module index (0=accounts.1=cost centres,2=scenarios,3=actuals)

    ''' <summary>
    ''' One flag per tab page, indexed like TabControl1; Back and Forward skip pages whose flag is
    ''' False.
    ''' </summary>
    Private ShownPages() As Boolean
    ''' <summary>
    ''' While this is False, CheckedListBox1_ItemCheck keeps at most one module checked.
    ''' </summary>
    Private MultiModuleExport As Boolean = False

    ''' <summary>
    ''' Used only by PrepareMapping to read the import file's header line.
    ''' </summary>
    Private SR As StreamReader = Nothing

    ''' <summary>
    ''' Five slots for the five module items, copied at Load so page 0 can restore the item that
    ''' page 1 removes for Excel import.
    ''' </summary>
    Private CheckedListBoxItems(4) As Object 'working copy of original checkedlistbox items for module selection

    'import wizard arrays for fields
    Public FileHeaders() As String = {}
    ''' <summary>
    ''' TableFields, TableHeaders and TableFieldOblig are parallel arrays, with one entry per table
    ''' field at the same position.
    ''' </summary>
    Public TableFields() As String = {}
    Public TableHeaders() As String = {}
    Public TableFieldOblig() As Boolean = {}
    ''' <summary>
    ''' For import, each slot is the file column index for that table field, or -1. For export, each
    ''' slot is an index into TableHeaders in output order.
    ''' </summary>
    Public MappingArray() As Integer

    ''' <summary>
    ''' Set by btnOK_Click from ComboBoxScale to 1, 1000 or 1000000.
    ''' </summary>
    Public CurrencyMultiple As Decimal = 1

    ''' <summary>
    ''' Only the Excel-import branch of UpdateControls sets this to True, and FormClosed reads it to
    ''' decide on the Excel hand-over.
    ''' </summary>
    Private OK As Boolean ' tracks that modal form has not been cancelled before completing selection of required options

    ''' <summary>
    ''' Owned by this form. FormClosing sets its CancelReq flag, and btnOK_Click checks that flag
    ''' after the engine call.
    ''' </summary>
    Private ImportExportEngine As New ImportExportEngine

    ''' <summary>
    ''' Stores the codes before the base ShowDialog runs, so Load sees them and only infers
    ''' ModuleIndex when it is still -1.
    ''' </summary>
    Public Overloads Function ShowDialog(ActionCode As Integer, ProgModuleCode As Integer) As Boolean
        ActionIndex = ActionCode
        ModuleIndex = ProgModuleCode

        ' Blocks until the form has closed. FormClosed disposes the form before this returns.
        ShowDialog() 'surrogate modal form

        Return OK
    End Function

    Private Sub ImportExportWizard_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TabControl1.SelectedIndex = 0
        ListBox1.Focus()
    End Sub

    Private Sub ImportExportWizard_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        e.Cancel = False

        Dim ResultDialog As MsgBoxResult

        ' Closing is refused on the log page while btnClose is still disabled, which is from
        ' entering that page until btnOK_Click re-enables it after the engine returns.
        If Not btnClose.Enabled And TabControl1.SelectedIndex = TabControl1.TabPages.Count - 1 Then

            e.Cancel = True

            ResultDialog = MsgBox(My.Resources.ImportExportEngineMsgCancelOperation, MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, My.Application.Info.Title)

            ' A Yes answer only raises the flag. btnOK_Click closes the form once the engine call
            ' has returned with CancelReq set.
            If ResultDialog = MsgBoxResult.Yes Then

                ImportExportEngine.CancelReq = True

            End If

        End If

    End Sub

    Private Sub ImportExportWizard_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' The Excel branch is the only path that sets OK, so Cancel or an ordinary import or
        ' export never opens the second wizard. Page 1 removes item 4 for Excel import, so
        ' ModuleIndex is 0 to 3 here.
        If OK And ActionIndex = 2 Then

            ' Hides this form while the Excel wizard is shown modally in its place.
            Me.Visible = False

            Select Case ModuleIndex
                Case 0
                    ImportFromExcelWizard.ShowDialog("Accounts")
                Case 1
                    ImportFromExcelWizard.ShowDialog("Centres")
                Case 2
                    ImportFromExcelWizard.ShowDialog("Scenarios")
                Case 3
                    ImportFromExcelWizard.ShowDialog("Actuals")
            End Select

        End If

        ' Runs after any Excel wizard has returned, because its ShowDialog blocks.
        Me.Dispose()
    End Sub

    Private Sub ImportExportWizard_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim UISettings = My.Settings

        Me.BackColor = UISettings.UIThemeChildWindowBackColor

        Label1.BackColor = UISettings.UIThemeChildTitleBarBackColor
        Label1.ForeColor = Color.White

        UISettings = Nothing

        ' The Tag keeps the designer text, which holds pipe-separated variants: Label1 has one
        ' title per page or action (0 to 3), and LabelPath has one for import (0) and one for
        ' export (1).
        LabelPath.Tag = LabelPath.Text
        Label1.Tag = Label1.Text

        Label1.Text = Label1.Tag.Split("|")(0)

        ListBox1.SelectedIndex = 0

        ' A fixed item size one pixel high hides the tab strip, so pages can only be changed
        ' through the wizard buttons.
        With TabControl1
            .SelectedIndex = 0
            .SizeMode = TabSizeMode.Fixed
            .ItemSize = New Size(0, 1)
        End With

        ' Copied before any removal, so the restore on page 0 always has all five items.
        CheckedListBox1.Items.CopyTo(CheckedListBoxItems, 0)

        ' With no module given, the active main-window tool button picks one: master data gives
        ' accounts (0), actuals gives 3 and templates gives 4. Any other button leaves -1, and
        ' nothing is pre-checked.
        If ModuleIndex = -1 Then
            Select Case MainWindow.ActiveToolStripItem
                Case MainWindow.tsbtnMasterData.Name
                    ModuleIndex = 0
                Case MainWindow.tsbtnActuals.Name
                    ModuleIndex = 3
                Case MainWindow.tsbtnTemplates.Name
                    ModuleIndex = 4
            End Select

        End If

        UpdateControls()
    End Sub

    ''' <summary>
    ''' Pages are 0 to 6. Import hides page 5 (export field order) and export hides page 4 (mapping
    ''' grid). Page 6, the log, is shown for both.
    ''' </summary>
    Private Sub SetShownPages()
        Select Case ActionIndex
            Case -1, 0, 2 'import
                ShownPages = {True, True, True, True, True, False, True}
            Case 1 'export
                ShownPages = {True, True, True, True, False, True, True}
        End Select
    End Sub

    Private Sub TabControl1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabControl1.SelectedIndexChanged
        UpdateControls()
    End Sub

    ''' <summary>
    ''' Entering a page also commits the previous page's input: page 1 reads ActionIndex, page 2
    ''' reads ModuleIndex, and page 3 saves the path.
    ''' </summary>
    Private Sub UpdateControls()
        Select Case TabControl1.SelectedIndex
            Case 0
                Label1.Text = Label1.Tag.Split("|")(0)

                ' Restoring the items clears their check marks, so the ModuleIndex item is
                ' re-checked further down.
                If Not CheckedListBoxItems(0) Is Nothing Then
                    CheckedListBox1.Items.Clear()
                    CheckedListBox1.Items.AddRange(CheckedListBoxItems)
                End If

                btnBack.Enabled = False

                If ListBox1.SelectedIndex = -1 Then
                    btnForward.Enabled = False
                Else
                    btnForward.Enabled = True
                End If

                btnOK.Enabled = False
                btnCancel.Visible = True
                btnClose.Visible = False

                If ModuleIndex > -1 Then
                    CheckedListBox1.SetItemChecked(ModuleIndex, True)
                End If

                ListBox1.Focus()

            Case 1
                ' ListBox1 order must match the action codes: 0 import, 1 export, 2 Excel import.
                ActionIndex = ListBox1.SelectedIndex
                SetShownPages()

                If ActionIndex = 0 Then
                    Label1.Text = Label1.Tag.Split("|")(1)
                End If

                If ActionIndex = 1 Then
                    Label1.Text = Label1.Tag.Split("|")(2)
                End If

                If ActionIndex = 2 Then
                    Label1.Text = Label1.Tag.Split("|")(3)

                    ' Excel import offers only the first four modules. The count check stops a
                    ' second removal when the user comes back to page 1.
                    If CheckedListBox1.Items.Count = 5 Then CheckedListBox1.Items.RemoveAt(4)
                End If

                btnBack.Enabled = True

                If CheckedListBox1.CheckedItems.Count = 0 Then
                    btnForward.Enabled = False
                Else
                    btnForward.Enabled = True
                End If

                btnOK.Enabled = False
                btnCancel.Visible = True
                btnClose.Visible = False

                CheckedListBox1.Focus()

            Case 2
                ' Because ItemCheck keeps a single item checked, the first checked index is the
                ' chosen module. Forward was only enabled with at least one item checked.
                ModuleIndex = CheckedListBox1.CheckedIndices(0)

                ' Excel import needs no path, options or mapping, so the wizard ends here and
                ' FormClosed opens ImportFromExcelWizard.
                If ActionIndex = 2 Then
                    OK = True
                    Close()
                End If

                ' The amount scale applies only to actuals.
                If ModuleIndex = 3 Then
                    ComboBoxScale.Visible = True
                    LabelScale.Visible = True
                Else
                    ComboBoxScale.Visible = False
                    LabelScale.Visible = False
                End If

                ' Resetting to the first entry means a hidden scale control still gives a multiple
                ' of 1 in btnOK_Click.
                ComboBoxScale.SelectedIndex = 0

                ' Starts from the path saved when page 3 was last entered.
                TextBoxPath.Text = My.Settings.ImportExportWizDefPath

                btnBack.Enabled = True

                If TextBoxPath.Text = "" Then
                    btnForward.Enabled = False
                Else
                    btnForward.Enabled = True
                End If

                btnOK.Enabled = False
                btnCancel.Visible = True
                btnClose.Visible = False

                If ActionIndex = 0 Then LabelPath.Text = LabelPath.Tag.Split("|")(0)
                If ActionIndex = 1 Then LabelPath.Text = LabelPath.Tag.Split("|")(1)

                TextBoxPath.Focus()

            Case 3
                ' The trimmed path is saved as the next default. This also happens when returning
                ' to page 3 with Back.
                TextBoxPath.Text = Trim(TextBoxPath.Text)
                My.Settings.ImportExportWizDefPath = TextBoxPath.Text

                btnBack.Enabled = True

                ' The separator must be exactly one character. Both an empty box and "ab" disable
                ' Forward.
                If Len(TextBoxSepChr.Text) <> 1 Then
                    btnForward.Enabled = False
                Else
                    btnForward.Enabled = True
                End If

                btnOK.Enabled = False
                btnCancel.Visible = True
                btnClose.Visible = False

                CheckBoxHeaderRow.Focus()

            Case 4
                btnBack.Enabled = True
                btnForward.Enabled = False

                ' PrepareMapping rebuilds the grid each time the page is entered, so earlier
                ' choices are replaced. OK stays disabled only if the header line could not be
                ' read.
                If PrepareMapping() = False Then
                    btnOK.Enabled = False
                Else
                    btnOK.Enabled = True
                End If

                btnCancel.Visible = True
                btnClose.Visible = False

                DataGridView1.Focus()

            Case 5
                btnBack.Enabled = True
                btnForward.Enabled = False

                ' For export, PrepareMapping reloads ListBox2 in default order and always returns
                ' True.
                If PrepareMapping() = False Then
                    btnOK.Enabled = False
                Else
                    btnOK.Enabled = True
                End If

                btnCancel.Visible = True
                btnClose.Visible = False

                ListBox2.Focus()

            Case 6
                ' Every navigation button is disabled, and btnClose is shown but disabled until
                ' btnOK_Click has run the engine.
                btnBack.Enabled = False
                btnForward.Enabled = False
                btnOK.Enabled = False
                btnCancel.Visible = False
                btnClose.Enabled = False
                btnClose.Visible = True

                TextBoxLog.Focus()

        End Select

    End Sub

    ''' <summary>
    ''' Each step changes SelectedIndex and so runs UpdateControls, even for a skipped page.
    ''' Example: export Back from page 5 passes 4 (hidden) and stops at 3. Page 0 is always shown,
    ''' so the loop ends.
    ''' </summary>
    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Do
            TabControl1.SelectedIndex -= 1
        Loop Until ShownPages(TabControl1.SelectedIndex)

    End Sub

    ''' <summary>
    ''' Example: export Forward from page 3 enters page 4, whose UpdateControls runs PrepareMapping,
    ''' then moves on to page 5. Forward is disabled from page 4 on, so the loop never steps past
    ''' the last page.
    ''' </summary>
    Private Sub btnForward_Click(sender As Object, e As EventArgs) Handles btnForward.Click
        Do
            TabControl1.SelectedIndex += 1
        Loop Until ShownPages(TabControl1.SelectedIndex)

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' Clearing OK ensures FormClosed does not start the Excel wizard.
        OK = False
        Close()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click

        Close()
    End Sub

    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        btnForward.PerformClick()

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        UpdateControls()

    End Sub

    ''' <summary>
    ''' ItemCheck fires before the state changes, so CurrentValue Unchecked means an item is being
    ''' checked. Every other checked item is then unchecked, which gives radio-button behaviour.
    ''' Unchecking raises ItemCheck again, but with CurrentValue Checked, so it does not loop.
    ''' </summary>
    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        If Not MultiModuleExport Then
            If e.CurrentValue = CheckState.Unchecked Then
                If CheckedListBox1.CheckedIndices.Count > 0 Then
                    For ciIndex As Integer = 0 To CheckedListBox1.CheckedIndices.Count - 1
                        Dim LastCheckedIndex As Integer = CheckedListBox1.CheckedIndices(ciIndex)
                        If LastCheckedIndex <> e.Index Then CheckedListBox1.SetItemChecked(LastCheckedIndex, False)
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        ' Clearing the highlight leaves only check marks visible. UpdateControls then recomputes
        ' Forward from the new check count.
        CheckedListBox1.SelectedIndex = -1

        UpdateControls()

    End Sub

    Private Sub TextBoxPath_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPath.TextChanged
        ' The same rule as on entering page 2: any non-empty path enables Forward.
        If TextBoxPath.Text = "" Then
            btnForward.Enabled = False
        Else
            btnForward.Enabled = True
        End If

    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        ' Import requires an existing file. Export prompts before overwriting and adds the
        ' filter's extension. Other actions do nothing.
        Select Case ActionIndex
            Case 0 'import
                Dim fileDialog As New OpenFileDialog

                With fileDialog
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    .Filter = "Text Files (*.txt)|*.txt|Comma Delimited Files (*.csv)|*.csv|All Files (*.*)|*.*"
                    .CheckPathExists = True
                    .CheckFileExists = True
                    .ValidateNames = True

                    If .ShowDialog(Me) = DialogResult.OK Then
                        TextBoxPath.Text = .FileName
                    End If

                End With

                fileDialog = Nothing

            Case 1 'export
                Dim fileDialog As New SaveFileDialog

                With fileDialog
                    .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                    .Filter = "Text Files (*.txt)|*.txt|Comma Delimited Files (*.csv)|*.csv|All Files (*.*)|*.*"
                    .CheckPathExists = True
                    .OverwritePrompt = True
                    .AddExtension = True
                    .ValidateNames = True

                    If .ShowDialog(Me) = DialogResult.OK Then
                        TextBoxPath.Text = .FileName
                    End If

                End With

                fileDialog = Nothing

        End Select

    End Sub

    Private Sub TextBoxSepChr_TextChanged(sender As Object, e As EventArgs) Handles TextBoxSepChr.TextChanged
        If Len(TextBoxSepChr.Text) <> 1 Then
            btnForward.Enabled = False
        Else
            btnForward.Enabled = True
        End If

    End Sub

    Private Sub DataGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles DataGridView1.SelectionChanged
        ' Highlighting is cleared at once so grid rows never look selected; the combo cells still
        ' take edits.
        If DataGridView1.SelectedCells.Count > 0 Then
            DataGridView1.ClearSelection()
        End If

    End Sub

    ''' <summary>
    ''' Returns False only when reading the header line throws. On that failure an error line is
    ''' added to the log and FileHeaders is emptied.
    ''' </summary>
    Private Function PrepareMapping() As Boolean ' prepare arrays with available lists of fields from the imported
        ' file and from the system data table

        Dim TempHeader As String
        Dim HeaderOK As Boolean = True

        ' The three arrays must have the same length for each module, because the grid and
        ' btnOK_Click index them by the same position.
        Select Case ModuleIndex

            Case 0
                TableFields = My.Settings.ImportExportAccountsFieldNames.Split("|")
                TableHeaders = My.Resources.ImportExportAccountsDefHeaders.Split("|")
                TableFieldOblig = CommonFunctions.ToBoolArray(My.Settings.ImportExportAccountsFieldsRequired)
            Case 1
                TableFields = My.Settings.ImportExportCentresFieldNames.Split("|")
                TableHeaders = My.Resources.ImportExportCentresDefHeaders.Split("|")
                TableFieldOblig = CommonFunctions.ToBoolArray(My.Settings.ImportExportCentresFieldsRequired)
            Case 2
                TableFields = My.Settings.ImportExportScenariosFieldNames.Split("|")
                TableHeaders = My.Resources.ImportExportScenariosDefHeaders.Split("|")
                TableFieldOblig = CommonFunctions.ToBoolArray(My.Settings.ImportExportScenariosFieldsRequired)
            Case 3
                TableFields = My.Settings.ImportExportActualsFieldNames.Split("|")
                TableHeaders = My.Resources.ImportExportActualsDefHeaders.Split("|")
                TableFieldOblig = CommonFunctions.ToBoolArray(My.Settings.ImportExportActualsFieldsRequired)
            Case 4
                TableFields = My.Settings.ImportExportRepTemplatesFieldNames.Split("|")
                TableHeaders = My.Resources.ImportExportRepTemplatesDefHeaders.Split("|")
                TableFieldOblig = CommonFunctions.ToBoolArray(My.Settings.ImportExportRepTemplatesFieldsRequired)

        End Select

        Select Case ActionIndex

            Case 0
                'Step 1a: prepare mapping between import record fields and import table fields
                With DataGridView1
                    ' Adds one row per table field: "*" marks a required field, then the header
                    ' text, then the initial "[unassigned]" choice.
                    .Rows.Clear()

                    For rowIndex As Integer = 0 To UBound(TableFields)
                        Dim MandOpt As String

                        If TableFieldOblig(rowIndex) Then
                            MandOpt = "*"
                        Else
                            MandOpt = ""
                        End If

                        .Rows.Add(MandOpt, TableHeaders(rowIndex), "[unassigned]")
                    Next

                End With

                ' Each combo cell offers "[unassigned]" followed by the file's columns.
                With DirectCast(DataGridView1.Columns("MappedFieldHeader"), DataGridViewComboBoxColumn)
                    .ReadOnly = False
                    .Items.Clear()
                    .Items.Add("[unassigned]")

                    If File.Exists(TextBoxPath.Text) Then
                        Try
                            SR = New StreamReader(TextBoxPath.Text, True)
                            ' The detect-encoding flag lets a byte order mark choose the
                            ' encoding. The separator string is passed where a Char is
                            ' expected. An empty file makes ReadLine return Nothing, so Split
                            ' throws, the error is logged, and FileHeaders is emptied.
                            FileHeaders = SR.ReadLine().Split(TextBoxSepChr.Text)
                        Catch ex As Exception 'catch any file structure problem record, abort if found
                            TextBoxLog.Text &= "Error: Inappropriate file structure at header line" & vbCrLf
                            FileHeaders = {}
                            HeaderOK = False
                        End Try

                        ' Closing is kept in its own Try because SR may not have opened.
                        Try
                            SR.Close()
                            SR.Dispose()
                        Catch 'stream reader for file header probably failed to initiate, handle silently
                        End Try

                        ' UBound of an empty array is -1, so an unreadable header adds no columns.
                        If UBound(FileHeaders) > -1 Then
                            ' With a header row, the file's own header texts become the choices.
                            ' Without one, FileHeaders entries are renamed "Column n" and assigned
                            ' by position. Example: 3 file columns and 5 table fields give rows 0
                            ' to 2 "Column 1" to "Column 3", while rows 3 and 4 stay unassigned.
                            ' Extra file columns are listed but left unassigned.
                            If CheckBoxHeaderRow.Checked Then
                                For Each header As String In FileHeaders
                                    .Items.Add(header)
                                Next
                            Else
                                For ItemIndex As Integer = 0 To UBound(FileHeaders)
                                    TempHeader = "Column " & ItemIndex + 1
                                    FileHeaders(ItemIndex) = TempHeader

                                    .Items.Add(TempHeader)

                                    If ItemIndex < TableFields.Length Then
                                        DataGridView1.Rows(ItemIndex).Cells("MappedFieldHeader").Value = TempHeader
                                    End If

                                Next
                            End If
                        End If
                    End If
                End With

                ' Auto-mapping sets a row only when some file header has exactly the same text as
                ' that table header; every other row keeps "[unassigned]".
                If CheckBoxHeaderRow.Checked And UBound(FileHeaders) > -1 Then
                    For ItemIndex As Integer = 0 To UBound(TableFields)
                        Dim AutoMapped As Boolean = False

                        For Each header As String In FileHeaders
                            If header = TableHeaders(ItemIndex) Then
                                AutoMapped = True
                                Exit For
                            End If
                        Next

                        If AutoMapped Then DataGridView1.Rows(ItemIndex).Cells("MappedFieldHeader").Value = TableHeaders(ItemIndex)

                    Next

                End If

            Case 1
                ' Export lists every table header in default order for the user to reorder or
                ' delete.
                ReloadFieldList()

        End Select

        Return HeaderOK

    End Function

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Index 0, 1 and 2 give a multiple of 1, 1000 and 1000000.
        Select Case ComboBoxScale.SelectedIndex
            Case 0
                CurrencyMultiple = 1
            Case 1
                CurrencyMultiple = 1000
            Case 2
                CurrencyMultiple = 1000000
        End Select

        Select Case ActionIndex 'capture the user's inputs relative to list box order of fields or
            'data grid view field mapping
            Case 0
                ' One slot per table field. Slots left unmatched get -1.
                ReDim MappingArray(UBound(TableFields))

                'retrieve the mapping in the proper order to the array that will be passed to the engine.
                'a value of -1 in MappingArray at a position indicates that there is no corresponding
                'value in the text file line processed.
                    For TableFldIndex As Integer = 0 To UBound(TableFields)
                        Dim SelectedIndex As Integer = -1

                        For FileFldIndex As Integer = 0 To UBound(FileHeaders)
                            ' The first file header equal to the row's chosen text wins, so
                            ' duplicate headers map to the first one. Example: FileHeaders
                            ' {"Code","Name"} with a row set to "Name" gives 1. "[unassigned]"
                            ' normally matches nothing and gives -1.
                            If DataGridView1.Item("MappedFieldHeader", TableFldIndex).Value = FileHeaders(FileFldIndex) Then
                                SelectedIndex = FileFldIndex

                                Exit For
                            End If
                        Next

                        MappingArray(TableFldIndex) = SelectedIndex

                        ' A required field left unmapped stops here, before the page change, so
                        ' the user stays on the mapping page.
                        If SelectedIndex = -1 And TableFieldOblig(TableFldIndex) Then
                            MsgBox(My.Resources.ImportExportWizMsgFieldObligatory, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, My.Application.Info.Title)
                            Return
                        End If

                    Next

            Case 1
                ' Has one slot per remaining list entry, which can be fewer than TableHeaders
                ' after deletions. Example: TableHeaders {A,B,C} with the list {C,A} gives {2,0}.
                ReDim MappingArray(ListBox2.Items.Count - 1)

                For ItemIndex As Integer = 0 To ListBox2.Items.Count - 1
                    Dim SelectedIndex As Integer = -1

                    For FldIndex = 0 To UBound(TableHeaders)
                        If ListBox2.Items.Item(ItemIndex).ToString = TableHeaders(FldIndex) Then
                            SelectedIndex = FldIndex

                            Exit For
                        End If
                    Next

                    MappingArray(ItemIndex) = SelectedIndex

                    If SelectedIndex = -1 Then
                        ' The message is shown, but the loop and the engine call still go ahead.
                        MsgBox("Internal error: failed in assigning field order.")
                    End If
                Next
        End Select

        ' Moving to the log page first, and refreshing, paints it before the engine call runs.
        TabControl1.SelectedIndex = TabControl1.TabPages.Count - 1
        Me.Refresh()

        MainWindow.MainProgressBar.Visible = True

        With ImportExportEngine
            ' Only 0 and 1 reach this point, because Excel import closed the wizard on page 2; any
            ' value other than 0 runs an export.
            If ActionIndex = 0 Then
                Select Case ModuleIndex
                    Case 0
                        .ImportAccounts()
                    Case 1
                        .ImportCostCentres()
                    Case 2
                        .ImportScenarios()
                    Case 3
                        .ImportActuals()
                    Case 4
                        .ImportRepTemplates()
                End Select
            Else
                Select Case ModuleIndex
                    Case 0
                        .ExportAccounts()
                    Case 1
                        .ExportCostCentres()
                    Case 2
                        .ExportScenarios()
                    Case 3
                        .ExportActuals()
                    Case 4
                        .ExportRepTemplates()
                End Select
            End If
        End With

        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady
        ' Enabling Close also lifts the FormClosing block.
        btnClose.Enabled = True

        ' If the user asked to cancel while the log page was open, the wizard closes itself once
        ' the engine returns.
        If ImportExportEngine.CancelReq Then
            Me.Close()
        End If
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        With ListBox2
            Dim MatchIndex As Integer = .SelectedIndex

            ' After a deletion, the selection stays at the same position, or is cleared if the
            ' last item was removed.
            If MatchIndex > -1 Then
                .Items.RemoveAt(.SelectedIndex)

                If MatchIndex < .Items.Count Then
                    .SelectedIndex = MatchIndex
                End If

            End If

        End With
    End Sub

    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        ' Restores the full default field list and order.
        ReloadFieldList()
    End Sub

    Private Sub ReloadFieldList()
        With ListBox2
            .Items.Clear()

            For rowIndex = 0 To UBound(TableHeaders)
                .Items.Add(TableHeaders(rowIndex))
            Next

        End With
    End Sub

    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        Dim Value As String, NewValue As String, MatchIndex As Integer

        With ListBox2
            MatchIndex = .SelectedIndex

            ' Swaps the selected item with the one above and keeps it selected; the first item
            ' cannot move up.
            If MatchIndex > 0 Then
                Value = .Items.Item(MatchIndex)
                NewValue = .Items.Item(MatchIndex - 1)

                .Items.Item(MatchIndex) = NewValue
                .Items.Item(MatchIndex - 1) = Value
                .SelectedIndex = MatchIndex - 1
            End If

        End With

    End Sub

    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        Dim Value As String, NewValue As String, MatchIndex As Integer

        With ListBox2
            MatchIndex = .SelectedIndex

            ' Swaps the selected item with the one below. The last item, or no selection, is left
            ' unchanged.
            If MatchIndex < .Items.Count - 1 And MatchIndex > -1 Then
                Value = .Items.Item(MatchIndex)
                NewValue = .Items.Item(MatchIndex + 1)

                .Items.Item(MatchIndex) = NewValue
                .Items.Item(MatchIndex + 1) = Value
                .SelectedIndex = MatchIndex + 1
            End If

        End With

    End Sub
End Class
