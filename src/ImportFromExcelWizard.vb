''' <summary>
''' A wizard dialog that imports an Excel sheet into one of four modules ("Actuals", "Accounts",
''' "Centres", "Scenarios") by driving an ImportFromExcelEngine. The overloaded ShowDialog sets the
''' module, adjusts the required-field flags, creates the engine and opens the form. Load then fits
''' the layout choices to the module, embeds HeadersSetupForm for column mapping, and binds the
''' preview grid to the engine's dtPreview. Each user change (file, sheet, layout, multiple, period,
''' header row, headers) pushes values into the engine, sets SettingsModified and re-enables
''' Preview. Opening the preview or issues tab runs PrefetchTable, and Import calls PersistInDB.
''' Mapping strings live in My.Settings as '|'-separated lists keyed by module and layout index, and
''' ReloadHeaders, SaveHeaders and PrepareTableFields all read or write them.
''' </summary>
Public Class ImportFromExcelWizard

#Region " CLASS MEMBERS "
   ''' <summary>
   ''' Every Select Case in the form branches on this value. Any other name falls to Case Else,
   ''' which gives empty header strings and leaves the engine's table fields unset.
   ''' </summary>
   Public ModuleName As String ' "Actuals", "Accounts","Centres","Scenarios"
   ''' <summary>
   ''' The preview grid is bound to this source rather than directly to the table, and its
   ''' DataSource is the engine's dtPreview.
   ''' </summary>
   Private WithEvents bindingSource1 As New BindingSource
   Public ImportEngine As ImportFromExcelEngine
   ''' <summary>
   ''' Holds the issues tab's designer text, used as a format string whose {0} receives an issue
   ''' count.
   ''' </summary>
   Public TabPageIssuesTag As String
#End Region


#Region " CONSTRUCTOR "

   ''' <summary>
   ''' ModuleName must be set and the engine created before Me.ShowDialog, because Load reads both.
   ''' The result is always True, whatever way the dialog was closed.
   ''' </summary>
   Public Overloads Function ShowDialog(ByVal ProgModuleName As String) As Boolean
      ModuleName = ProgModuleName

      ' The flat layout takes six '|' flags and the periods layout three. Using structure cost
      ' centres additionally makes the third flat flag and the second periods flag required.
      With My.Settings
         If .p_UseStructureCostCentres Then
            .ImportExportActualsFieldsRequired = "True|True|True|False|False|True"
            .ImportExportActualsPeriodsAsColsFieldsRequired = "True|True|False"
         Else
            .ImportExportActualsFieldsRequired = "True|True|False|False|False|True"
            .ImportExportActualsPeriodsAsColsFieldsRequired = "True|False|False"
         End If
      End With

      ' Event handlers check ImportEngine for Nothing, so any control event raised before this
      ' line is ignored.
      Me.ImportEngine = New ImportFromExcelEngine(Me)
      ' Blocks until the form closes, and FormClosed disposes the form, so the instance cannot be
      ' shown again afterwards.
      Me.ShowDialog()

      ShowDialog = True
   End Function

#End Region

#Region " FORM EVENTS "

   Private Sub ImportFromExcelWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
      '
      ' form level
		'
      Me.LabelTitle.Tag = Me.LabelTitle.Text.Replace(vbNewLine, "")
      ' The tags keep the designer texts with line breaks removed. LabelTitle's tag is a
      ' '|'-separated list of titles, indexed 0 to 3 in module order below.
      Me.LabelInfo.Tag = Me.LabelInfo.Text.Replace(vbNewLine, "")
      Me.LabelInfo.Text = ""
      Me.ProgressBar1.Visible = False
      TabPageIssuesTag = Me.TabPageIssues.Text
      ' Shows the tab with a zero count until issues are logged.
      Me.TabPageIssues.Text = String.Format(TabPageIssuesTag, 0)
      Me.btnPreview.Enabled = False
      Me.btnImport.Enabled = False
      Me.btnCancel.Visible = False
      Me.btnClose.Visible = True
      '
      ' tab page settings
		'
      Select Case Me.ModuleName
         ' Layout items are index 0 Flat, 1 Periods, 2 Centres. Actuals drops Centres unless
         ' structure cost centres are used, and the other modules keep only Flat. Index 2 is
         ' removed before 1 because removing 1 first would shift the old item 2 down to index 1.
         Case "Actuals"
            Me.LabelTitle.Text = CStr(Me.LabelTitle.Tag).Split(CChar("|"))(0)
            Me.PanelActuals.Visible = True
            If Not My.Settings.p_UseStructureCostCentres Then
               Me.ComboBoxLayout.Items.RemoveAt(2)
            End If
         Case "Accounts"
            Me.LabelTitle.Text = CStr(Me.LabelTitle.Tag).Split(CChar("|"))(1)
            Me.PanelActuals.Visible = False
            Me.ComboBoxLayout.Items.RemoveAt(2)
            Me.ComboBoxLayout.Items.RemoveAt(1)
         Case "Centres"
            Me.LabelTitle.Text = CStr(Me.LabelTitle.Tag).Split(CChar("|"))(2)
            Me.PanelActuals.Visible = False
            Me.ComboBoxLayout.Items.RemoveAt(2)
            Me.ComboBoxLayout.Items.RemoveAt(1)
         Case "Scenarios"
            Me.LabelTitle.Text = CStr(Me.LabelTitle.Tag).Split(CChar("|"))(3)
            Me.PanelActuals.Visible = False
            Me.ComboBoxLayout.Items.RemoveAt(2)
            Me.ComboBoxLayout.Items.RemoveAt(1)
      End Select
      ' Setting SelectedIndex raises ComboBoxes_SelectedIndexChanged, which pushes the layout into
      ' the engine and reloads the headers. The sheet combo is still empty at this point, so no
      ' sheet name is set.
      Me.ComboBoxLayout.SelectedIndex = 0
      Me.ComboBoxMultiple.SelectedIndex = 0
      ' defaults
		With My.Settings
         Me.LabelMQ.Text = .p_PeriodType
         Me.NumericUpDownYear.Value = .p_PeriodYearStart
         ' Setting these values raises the shared ValueChanged handler, which runs ValidatePeriod.
         Me.NumericUpDownMQ.Value = CommonFunctions.ToCalMQ(1, "", 0)
      End With
      ' configure (but not show) header form
		With HeadersSetupForm
         ' A form must be non-top-level before it can be added to another control's Controls
         ' collection. The 50-pixel minimum gives a usable size until Dock Fill takes over.
         .TopLevel = False
         .FormBorderStyle = Windows.Forms.FormBorderStyle.None
         .Width = System.Math.Max(Me.TableLayoutPanelHost.Width, 50)
         .Height = System.Math.Max(Me.TableLayoutPanelHost.Height, 50)
         .Dock = Windows.Forms.DockStyle.Fill
         .Text = "" ' hide duplicate form title
			.ControlBox = False
         Me.TableLayoutPanelHost.Controls.Add(HeadersSetupForm)
         .Show(Me) ' show inside the layout panel in parent
		End With
      ' Runs after embedding so the mapping grid inside HeadersSetupForm is filled for the current
      ' module and layout.
      Me.ReloadHeaders()                ' get headers into head form
		'
      ' tab page preview
		'
      With Me.dgvPreview
         .ReadOnly = True
         .ColumnHeadersDefaultCellStyle.BackColor = Color.GhostWhite
         .EnableHeadersVisualStyles = False
         .AutoGenerateColumns = True
         .DataSource = bindingSource1
         ' With AutoGenerateColumns on, the columns come from dtPreview, and
         ' dgvPreview_ColumnAdded styles each one as it is generated.
         bindingSource1.DataSource = ImportEngine.dtPreview
      End With

		' Pushes the initial, clamped period into the engine's SelPeriod.
		Me.ValidatePeriod()

   End Sub


   ''' <summary>
	''' Browse 
	''' </summary>
	Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
      With OpenFileDialog1
         If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            tbFilePath.Text = .FileName
            ' The engine gets the path before GetSheetNames, because it reads the sheet list from
            ' xlFilePath.
            ImportEngine.xlFilePath = .FileName
            Me.GetSheetNames()
         End If
      End With
   End Sub

   ''' <summary>
   ''' Fills the sheet combo from the engine. A Nothing or empty list leaves it empty with no
   ''' selection. Selecting index 0 raises ComboBoxes_SelectedIndexChanged, which sets SelSheetName
   ''' and looks for data.
   ''' </summary>
   Private Sub GetSheetNames()
      Dim arr As ArrayList = Me.ImportEngine.GetSheetNames()
      Me.ComboBoxSheet.Items.Clear()
      If Not arr Is Nothing Then
         If arr.Count > 0 Then
            Me.ComboBoxSheet.Items.AddRange(arr.ToArray)
            Me.ComboBoxSheet.SelectedIndex = 0
         End If
      End If
   End Sub


#End Region

#Region " EVENTS "

   Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
      ' Switching to tab 2 raises TabControl1_Selected, which prefetches first if settings
      ' changed. Both buttons stay disabled until a later settings change or a successful prefetch
      ' re-enables them.
      Me.TabControl1.SelectedIndex = 2
      Me.btnImport.Enabled = False
      Me.btnPreview.Enabled = False
		ImportEngine.PersistInDB()
   End Sub

   Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

   End Sub

   Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
      Me.Close()
   End Sub

   Private Sub btnPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreview.Click
      Me.TabControl1.SelectedIndex = 1
   End Sub

   ''' <summary>
   ''' Prefetching runs only for tabs 1 and 2, and only when data was found and settings changed
   ''' since the last run. On success Import is enabled and Preview disabled; on failure Preview
   ''' stays enabled for another try. The grid is hidden and Close disabled while it works.
   ''' </summary>
   Private Sub TabControl1_Selected(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlEventArgs) Handles TabControl1.Selected
      '
      ' method executes when the user selects a tab via click on tab or keyboard access
		'
      If e.TabPageIndex = 1 Or e.TabPageIndex = 2 Then
         With Me.ImportEngine
            If .DataFound And .SettingsModified Then
               Me.dgvPreview.Visible = False
               Me.btnClose.Enabled = False
               If .PrefetchTable() Then
                  Me.btnPreview.Enabled = False
                  Me.btnImport.Enabled = True
               Else
                  Me.btnPreview.Enabled = True
                  Me.btnImport.Enabled = False
               End If
               ' Unbinding and clearing the columns before rebinding forces the columns to be
               ' regenerated from the new table.
               Me.dgvPreview.DataSource = Nothing : Me.dgvPreview.Columns.Clear() : Me.dgvPreview.DataSource = bindingSource1 ' Mono keeps the old columns
               Me.dgvPreview.Visible = True
               Me.btnClose.Enabled = True
            End If
         End With
      End If
   End Sub

   Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

   End Sub

   ''' <summary>
   ''' Shared handler for sheet and layout. Either change invalidates any prefetched data and the
   ''' column mapping.
   ''' </summary>
   Private Sub ComboBoxes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxSheet.SelectedIndexChanged, ComboBoxLayout.SelectedIndexChanged
      If Me.ImportEngine Is Nothing Then Exit Sub

      With Me.ImportEngine
         .SettingsModified = True
         .ClearPrefetchData()
         If Me.ComboBoxSheet.SelectedIndex > -1 Then
            .SelSheetName = CStr(Me.ComboBoxSheet.SelectedItem)
            ' Index 5 or above, meaning the sixth sheet or later, logs a "TooManySheets" issue of
            ' type "I". The selection itself is still kept.
            If Me.ComboBoxSheet.SelectedIndex > 4 Then
               .LogIssue("TooManySheets", "I", -1, "", "")
            End If
         End If
         '
         ' this affects the source mapping
			'
         If Me.ComboBoxLayout.SelectedIndex = 2 Then
            Me.PanelPeriod.Enabled = True
         Else
            Me.PanelPeriod.Enabled = False
         End If
         ' Maps the layout index to the engine's layout name. Case Else also covers -1, meaning no
         ' selection.
         Select Case Me.ComboBoxLayout.SelectedIndex
            Case 0 : .TableLayout = "Flat"
            Case 1 : .TableLayout = "Periods"
            Case 2 : .TableLayout = "Centres"
            Case Else : .TableLayout = "Flat"
         End Select
         '
         ' this affects the source mapping
			'
         Me.ReloadHeaders()
         Me.PrepareTableFields() ' filling changed mapping
         Me.NumericUpDownHdrRow.Value = .FindHeaderRow()
         If .DataFound Then
            '
            ' data is found so there will be something to import
				'
            Me.btnPreview.Enabled = True
         Else
            Me.btnPreview.Enabled = False
         End If
         Me.btnClose.Visible = True
         ' Import stays off until a fresh prefetch succeeds on the preview or issues tab.
         Me.btnImport.Enabled = False
      End With
   End Sub

   ''' <summary>
   ''' Index 0 gives a factor of 1, index 1 gives 1000 and index 2 gives 0.001. Any other index
   ''' keeps the previous CurrencyMultiple. Prefetched data is only cleared when data was found.
   ''' </summary>
   Private Sub ComboBoxMultiple_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxMultiple.SelectedIndexChanged
      If Me.ImportEngine Is Nothing Then Exit Sub

      With Me.ImportEngine
         .SettingsModified = True
         ' this affects the amount
			Select Case Me.ComboBoxMultiple.SelectedIndex
            Case 0 : .CurrencyMultiple = 1D
            Case 1 : .CurrencyMultiple = 1000D
            Case 2 : .CurrencyMultiple = 0.001D
         End Select
			If .DataFound Then
            .ClearPrefetchData()
            Me.btnPreview.Enabled = True
         Else
            Me.btnPreview.Enabled = False
         End If
      End With

      Me.btnClose.Visible = True
      Me.btnImport.Enabled = False
   End Sub

   ''' <summary>
   ''' Shared by year, month/quarter and header row. When ValidatePeriod corrects a control, setting
   ''' that control re-enters this handler, and the nested pass sees the already-clamped values and
   ''' changes nothing.
   ''' </summary>
   Private Sub NumericUpDownYearAndMQAndHdrRow_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDownYear.ValueChanged, NumericUpDownMQ.ValueChanged, NumericUpDownHdrRow.ValueChanged
      If Me.ImportEngine Is Nothing Then Exit Sub
      Me.ValidatePeriod()
      With Me.ImportEngine
         .SettingsModified = True
         .HdrRow = CInt(Me.NumericUpDownHdrRow.Value)
         If .DataFound Then
            .ClearPrefetchData()
            Me.btnPreview.Enabled = True
         Else
            Me.btnPreview.Enabled = False
         End If
      End With
      Me.btnClose.Visible = True
      Me.btnImport.Enabled = False
   End Sub

   ''' <summary>
   ''' Public so code outside this form can report header edits. SaveHeaders must run before
   ''' PrepareTableFields so the engine receives the newly saved custom headers.
   ''' </summary>
   Public Sub HeadersModified()
		If Me.ImportEngine Is Nothing Then Exit Sub

		With Me.ImportEngine
			.SettingsModified = True
			.ClearPrefetchData()
			Me.SaveHeaders()
			Me.PrepareTableFields()
         Me.NumericUpDownHdrRow.Value = .FindHeaderRow()
			If .DataFound Then
				Me.btnPreview.Enabled = True
			Else
				Me.btnPreview.Enabled = False
			End If
			Me.btnClose.Visible = True
			Me.btnImport.Enabled = False
		End With
	End Sub

   ''' <summary>
   ''' A year outside 2000 to 2099 becomes 2000, and for period type "q" the value is capped at 4.
   ''' Periods whose financial year falls before the start move to the first period, and those after
   ''' the end move to p_PeriodYearEnd and p_PeriodMQEnd. The engine gets year plus value/100: year
   ''' 2015 with quarter 3 gives 2015.03, since "/" divides in floating point.
   ''' </summary>
   Private Sub ValidatePeriod()
      Dim y As Integer = CInt(Me.NumericUpDownYear.Value)
      Dim q As Byte = CByte(Me.NumericUpDownMQ.Value)
      Dim fy As Integer

      If y < 2000 Or y > 2099 Then
         y = 2000
      End If
      If My.Settings.p_PeriodType.ToLower() = "q" Then
         If q > 4 Then
            q = 4
         End If
      End If
      ' The financial year is derived from the calendar year and month/quarter, so it can differ
      ' from y when the financial year does not start in period 1.
      fy = CommonFunctions.ToFinYr(y, q, "", 0)
      If fy < My.Settings.p_PeriodYearStart Then
         y = CommonFunctions.ToCalYr(My.Settings.p_PeriodYearStart, 1, "", 0)
         q = CommonFunctions.ToCalMQ(1, "", 0)
      End If
      If fy > My.Settings.p_PeriodYearEnd Then
         y = My.Settings.p_PeriodYearEnd
         q = My.Settings.p_PeriodMQEnd
      End If
      ' Controls are written only when the value changed, which limits how often the ValueChanged
      ' handler re-enters.
      If y <> CInt(Me.NumericUpDownYear.Value) Then
         Me.NumericUpDownYear.Value = y
      End If
      If q <> CByte(Me.NumericUpDownMQ.Value) Then
         Me.NumericUpDownMQ.Value = q
      End If

      If Not Me.ImportEngine Is Nothing Then
         Me.ImportEngine.SelPeriod = CDec(y) + CDec(q / 100)
      End If
   End Sub

	''' <summary>
	''' Selects four '|' strings by module, and for Actuals also by layout index: field names,
	''' required flags, default headers from resources, and custom headers from settings. All four
	''' are passed to HeadersSetupForm. An unknown module or layout passes empty strings.
	''' </summary>
	Private Sub ReloadHeaders()
      Dim sCustomHdrs As String
      Dim sFields As String
      Dim sFieldsObl As String
      Dim sDefHeaders As String
      Dim msType As String

      With My.Settings
         msType = Me.ModuleName
         Select Case msType
            Case "Actuals"
               Select Case Me.ComboBoxLayout.SelectedIndex
                  Case 0 ' Flat layout
                     sFields = .ImportExportActualsFieldNames
                     sFieldsObl = .ImportExportActualsFieldsRequired
                     sDefHeaders = My.Resources.ImportExportActualsDefHeaders
                     sCustomHdrs = .ImportExportActualsCustomHeaders
                  Case 1 ' Periods layout
                     sFields = .ImportExportActualsPeriodsAsColsFieldNames
                     sFieldsObl = .ImportExportActualsPeriodsAsColsFieldsRequired
                     sDefHeaders = My.Resources.ImportExportActualsPeriodsAsColsDefHeaders
                     sCustomHdrs = .ImportExportActualsPeriodsAsColsCustomHeaders
                  Case 2 ' Centres layout
                     sFields = .ImportExportActualsCentresAsColsFieldNames
                     sFieldsObl = .ImportExportActualsCentresAsColsFieldsRequired
                     sDefHeaders = My.Resources.ImportExportActualsCentresAsColsDefHeaders
                     sCustomHdrs = .ImportExportActualsCentresAsColsCustomHeaders
                  Case Else
                     sFields = ""
                     sFieldsObl = ""
                     sDefHeaders = ""
                     sCustomHdrs = ""
               End Select
            Case "Accounts"
               sFields = .ImportExportAccountsFieldNames
               sFieldsObl = .ImportExportAccountsFieldsRequired
               sDefHeaders = My.Resources.ImportExportAccountsDefHeaders
               sCustomHdrs = .ImportExportAccountsCustomHeaders
            Case "Centres"
               sFields = .ImportExportCentresFieldNames
               sFieldsObl = .ImportExportCentresFieldsRequired
               sDefHeaders = My.Resources.ImportExportCentresDefHeaders
               sCustomHdrs = .ImportExportCentresCustomHeaders
            Case "Scenarios"
               sFields = .ImportExportScenariosFieldNames
               sFieldsObl = .ImportExportScenariosFieldsRequired
               sDefHeaders = My.Resources.ImportExportScenariosDefHeaders
               sCustomHdrs = .ImportExportScenariosCustomHeaders
            Case Else
               sFields = ""
               sFieldsObl = ""
               sDefHeaders = ""
               sCustomHdrs = ""
         End Select
		End With
      HeadersSetupForm.ReloadHeaders(sFields, sFieldsObl, sDefHeaders, sCustomHdrs)
	End Sub

	Private Sub SaveHeaders()
      ' Writes back only when HeadersSetupForm.ReturnHeaders reports success. The result goes to
      ' the settings key that ReloadHeaders and PrepareTableFields read for the same module and
      ' layout.
      If HeadersSetupForm.ReturnHeaders() Then
         Dim sCustomHdrs As String = HeadersSetupForm.TableCustomHeadersOutputSet
         If Not Me.ImportEngine Is Nothing Then
            Me.ImportEngine.SettingsModified = True
			End If

			With My.Settings
            Dim msType As String = Me.ModuleName
            Select Case msType
            Case "Actuals"
               ' An Actuals layout index outside 0 to 2 saves nothing.
               Select Case Me.ComboBoxLayout.SelectedIndex
                  Case 0 ' Flat layout
                     .ImportExportActualsCustomHeaders = sCustomHdrs
                  Case 1 ' Periods layout
                     .ImportExportActualsPeriodsAsColsCustomHeaders = sCustomHdrs
                  Case 2 ' Centres layout
                     .ImportExportActualsCentresAsColsCustomHeaders = sCustomHdrs
               End Select
            Case "Accounts"
               .ImportExportAccountsCustomHeaders = sCustomHdrs
            Case "Centres"
               .ImportExportCentresCustomHeaders = sCustomHdrs
            Case "Scenarios"
               .ImportExportScenariosCustomHeaders = sCustomHdrs
            End Select
			End With
		End If
	End Sub

	''' <summary>
	''' Splits the current module/layout's field names, required flags and custom headers on '|'
	''' into the engine's arrays. An unknown module, or an Actuals layout index outside 0 to 2,
	''' leaves the engine's previous arrays in place.
	''' </summary>
	Private Sub PrepareTableFields()
		With My.Settings
			Select Case Me.ModuleName
				Case "Actuals"
					Select Case Me.ComboBoxLayout.SelectedIndex
						Case 0 ' Flat layout
							Me.ImportEngine.TableFields = .ImportExportActualsFieldNames.Split(CChar("|"))
							Me.ImportEngine.TableFieldOblig = .ImportExportActualsFieldsRequired.Split(CChar("|"))
							Me.ImportEngine.TableHeaders = .ImportExportActualsCustomHeaders.Split(CChar("|"))
						Case 1 ' Periods layout
							Me.ImportEngine.TableFields = .ImportExportActualsPeriodsAsColsFieldNames.Split(CChar("|"))
							Me.ImportEngine.TableFieldOblig = .ImportExportActualsPeriodsAsColsFieldsRequired.Split(CChar("|"))
							Me.ImportEngine.TableHeaders = .ImportExportActualsPeriodsAsColsCustomHeaders.Split(CChar("|"))
						Case 2 ' Centres layout
							Me.ImportEngine.TableFields = .ImportExportActualsCentresAsColsFieldNames.Split(CChar("|"))
							Me.ImportEngine.TableFieldOblig = .ImportExportActualsCentresAsColsFieldsRequired.Split(CChar("|"))
							Me.ImportEngine.TableHeaders = .ImportExportActualsCentresAsColsCustomHeaders.Split(CChar("|"))
					End Select
				Case "Accounts"
					Me.ImportEngine.TableFields = .ImportExportAccountsFieldNames.Split(CChar("|"))
					Me.ImportEngine.TableFieldOblig = .ImportExportAccountsFieldsRequired.Split(CChar("|"))
					Me.ImportEngine.TableHeaders = .ImportExportAccountsCustomHeaders.Split(CChar("|"))
				Case "Centres"
					Me.ImportEngine.TableFields = .ImportExportCentresFieldNames.Split(CChar("|"))
					Me.ImportEngine.TableFieldOblig = .ImportExportCentresFieldsRequired.Split(CChar("|"))
					Me.ImportEngine.TableHeaders = .ImportExportCentresCustomHeaders.Split(CChar("|"))
				Case "Scenarios"
					Me.ImportEngine.TableFields = .ImportExportScenariosFieldNames.Split(CChar("|"))
					Me.ImportEngine.TableFieldOblig = .ImportExportScenariosFieldsRequired.Split(CChar("|"))
					Me.ImportEngine.TableHeaders = .ImportExportScenariosCustomHeaders.Split(CChar("|"))
				Case Else
					' nothing
			End Select
		End With
	End Sub

   ''' <summary>
   ''' Columns found in the engine's mapping get the source header prefixed in brackets. For
   ''' example, a column "Amount" mapped from "Value" reads "[Value] Amount". Column 0 is then given
   ''' a blank header, frozen and right-aligned.
   ''' </summary>
   Private Sub dgvPreview_ColumnAdded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewColumnEventArgs) Handles dgvPreview.ColumnAdded
      Dim sOrigHeader As String
      If Not Me.ImportEngine Is Nothing Then
         With Me.ImportEngine
            If .mapping.IndexOfDataSetColumn(e.Column.Name) <> -1 Then
               sOrigHeader = .mapping.GetByDataSetColumn(e.Column.Name).SourceColumn
               e.Column.HeaderText = String.Format("[{0}] {1}", sOrigHeader, e.Column.Name)
            End If
         End With
      End If
      With e.Column
         If .Index = 0 Then
            .HeaderText = ""
            .AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.BackColor = Color.GhostWhite
            .Frozen = True
         End If
         ' Double columns get number format "N" and right alignment, while other typed columns are
         ' left-aligned. Every column with a known type is made non-sortable.
         If Not .ValueType Is Nothing Then
            If .ValueType.Name = "Double" Then
               .DefaultCellStyle.Format = "N"
               .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
               .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
               .SortMode = DataGridViewColumnSortMode.NotSortable
            Else
               .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
               .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
               .SortMode = DataGridViewColumnSortMode.NotSortable
            End If
         End If
      End With
   End Sub

   ''' <summary>
   ''' Clearing on every selection change keeps both grids free of highlighted cells.
   ''' </summary>
   Private Sub dgvPreview_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvPreview.SelectionChanged
      Me.dgvPreview.ClearSelection()
   End Sub

   Private Sub dgvIssues_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIssues.SelectionChanged
      Me.dgvIssues.ClearSelection()
   End Sub

   Private Sub ImportFromExcelWizard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
   End Sub

   ''' <summary>
   ''' Disposing here means the ShowDialog overload returns after the form is already disposed.
   ''' </summary>
   Private Sub ImportFromExcelWizard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
      Me.Dispose()
   End Sub

   ''' <summary>
   ''' Forces an immediate repaint so status text appears even while long work keeps the UI thread
   ''' busy.
   ''' </summary>
   Private Sub LabelInfo_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelInfo.TextChanged
      Me.LabelInfo.Refresh()
   End Sub

	''' <summary>
	''' Switching AutoSizeMode to None and back makes the first column re-measure its width whenever
	''' rows become displayed.
	''' </summary>
	Private Sub dgvPreview_RowStateChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowStateChangedEventArgs) Handles dgvPreview.RowStateChanged
		If e.StateChanged = DataGridViewElementStates.Displayed Then
			If Me.dgvPreview.Columns.Count > 0 Then
				Me.dgvPreview.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
				Me.dgvPreview.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
			End If
		End If
	End Sub
#End Region

End Class
