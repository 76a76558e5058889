' Provides a grid editor for the lines of one report template at a time, held in
' RepTemplateLines.dtRepTemplateLines and shown through binding1 sorted by LineOrder. OpenTemplate
' drives the flow: it persists the template being left, fills the header from
' ServiceMasterData.dtRepTemplates, loads the new template's lines and refreshes the toolbar.
' Insert, delete, move and indent actions rewrite LineOrder and Level through the binding source,
' and the grid's cell events keep thresholds, colours and styles consistent with each line's
' function and type. LinesModified and SimplifiedAcctsNeeded collect edits until
' PersistLinesChanges and FormClosing act on them, and ZoomFactor rescales fonts, column widths
' and row heights.
Imports BizControls

Partial Public Class RepTemplatesEditor
    ''' <summary>
    ''' Per-row sizing record; only its type is declared here, nothing in this file creates or reads
    ''' one.
    ''' </summary>
    Public Class RowInfoTag
        Public RowHeight, RowFontSize As Integer
    End Class
    ''' <summary>
    ''' Stored in each column's Tag during load to hold the column's width at zoom 1, so zoomed
    ''' widths are always computed from this base and never from an already zoomed width.
    ''' </summary>
    Public Class ColInfoTag
        Public ColWidth As Integer
    End Class
    ''' <summary>
    ''' Baseline cell font size and row height captured at the end of load; CellFormatting,
    ''' SetZoomFactorTo and ResetColAndRowSizes multiply them by ZoomFactor.
    ''' </summary>
    Dim DefFontSize As Single
    Dim DefRowHeight As Integer
    Private ShowHiddenCols As Boolean = False
    Private Const MaxLevel As Byte = 9
    ''' <summary>
    ''' One indent unit; IndentChr repeats it once per Level, so a line at level 3 is shown with six
    ''' leading spaces.
    ''' </summary>
    Private Const IndentCharTag As String = "  "
    ''' <summary>
    ''' Codes of the LineFunction column; a value of 3 (TextEnum) is what a separator line gets and
    ''' what ResetLineSettings and ResetLineStyle treat as text.
    ''' </summary>
    Private Const FSIEnum As Integer = 0, AcctEnum As Integer = 1, SumEnum As Integer = 2, TextEnum As Integer = 3
    ''' <summary>
    ''' Template-level status: PrepareHeader sets NeedsRecalc while a template is open and
    ''' PersistLinesChanges puts it back to Ok.
    ''' </summary>
    Private Const StatusOkEnum As Integer = 0, StatusNeedsRecalcEnum As Integer = 1
    ''' <summary>
    ''' LinesModified asks PersistLinesChanges to recalculate the open template;
    ''' SimplifiedAcctsNeeded asks FormClosing to regenerate simplified accounts.
    ''' </summary>
    Private LinesModified As Boolean = False, SimplifiedAcctsNeeded As Boolean = False
    ''' <summary>
    ''' Starts True so CellValueChanged ignores the changes the grid raises while it is bound and
    ''' set up in Load; cleared as Load's last step.
    ''' </summary>
    Private EventLock As Boolean = True
    Private dbCols As Byte
    Private dbFullPath, dbPath As String
    Private ShowColWidth() As String
    Private w As Integer, Hdr As DataGridViewColumn
    Private CurItem, FItem As ListViewItem
    ''' <summary>
    ''' Vector is the direction FindNeighbouringLevel looks for a neighbour's level: -1 (previous
    ''' row) for style "T", 1 (next row) for "A", 0 for no style, set by PrepareHeader.
    ''' </summary>
    Private Rec, Recs As Integer, HdrRow() As String, dbRecords As Long, ReportId As String, Vector As SByte = -1, dbObj As Object
    Private c As Byte, x As String, dbFile As String, ComboMatchString As String
    Private HdrStr As String

    ''' <summary>
    ''' Holds the lines table of the open template; every grid edit reaches it through binding1.
    ''' </summary>
    Public RepTemplateLines As New RepTemplateLinesClass

    ' [Form Menu functions]
    Friend WithEvents ZoomSlider As ZoomSliderToolStripControlHost

    Dim mmRenderer As New ToolStripBizRenderer

    Private dtLineType As New DataTable
    Private dtLineFunction As New DataTable
    Private col As DataGridViewComboBoxColumn
    Private LineTypeStr As String, LineTypeArray() As String
    Private LineFunctionStr As String, LineFunctionArray() As String
    Dim binding1 As New BindingSource
    Public BindingTemplateSelector As BindingSource
    ''' <summary>
    ''' Total width of the menu strip items without the two style icon labels, worked out in Load;
    ''' ToolStripMain_SizeChanged compares the form width against it to switch buttons to
    ''' image-only.
    ''' </summary>
    Dim RibbonThr As Integer
    ' [Form Menu functions]

    Private Sub RepTemplatesEditor_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        ' [Form Menu functions]
        Me.SplitContainerMain.SplitterDistance = MainMenuToolStrip.Height

        ' Sets the side-list split to a fixed fraction of the inner container's width.
        Me.SplitContainerInner.SplitterDistance = 0.171875 * Me.SplitContainerInner.Width

        Me.MainMenuToolStrip.Renderer = mmRenderer
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With

        RibbonThr = 0
        ' The two style icon labels are skipped because their images only feed CheckBoxStyle in
        ' PrepareHeader; every other item adds its width plus both horizontal margins.
        For Each itm As ToolStripItem In MainMenuToolStrip.Items
            If itm Is tslblIconAnglo OrElse itm Is tslblIconTree Then
                Continue For
            End If
            RibbonThr += itm.Width + itm.Margin.Left + itm.Margin.Right
        Next

        With My.Settings
            SwitchSidePanel(.RepTemplatesSidePanel)
        End With
        ' [Form Menu functions]

        With Me.xtbRepTemplateName
            .FocusedColor = Color.AliceBlue
            ' The designer text is kept in Tag and the box starts empty; the same pattern is used
            ' for tbRepTemplateID and lblStyle, whose Tag PrepareHeader later splits on "|".
            .Tag = .Text
            .Text = ""
            .MinLength = 0
            ' The name box cannot accept more characters than the Description column of the
            ' templates table allows.
            .MaxLength = ServiceMasterData.dtRepTemplates.DescriptionColumn.MaxLength
            .AllowLeadingDigit = True
            .AllowWhiteSpace = True
            .MoveFocusOnKey = True
            .NextFocusCtrl = Me.DataGridView1
        End With

        Me.tbRepTemplateID.Tag = Me.tbRepTemplateID.Text
        Me.tbRepTemplateID.Text = ""
        Me.lblStyle.Tag = Me.lblStyle.Text
        Me.lblStyle.Text = ""

        ' Reset clears any earlier schema so the columns and key can be added again; the key makes
        ' each code appear only once.
        With dtLineType
            .Reset()
            .Columns.Add("LineTypeChr", Type.GetType("System.String"))
            .Columns.Add("LineTypeTxt", Type.GetType("System.String"))
            .PrimaryKey = New DataColumn() {.Columns("LineTypeChr")}
        End With
        LineTypeStr = My.Resources.RepTemplatesDictLineType
        ' The resource is a list of "code,text" pairs separated by "|"; every pair becomes one
        ' row, and a pair without a comma makes Split(",")(1) fail with an index error.
        LineTypeArray = LineTypeStr.Split("|")
        Dim LTitem As String
        For Each LTitem In LineTypeArray
            dtLineType.Rows.Add({LTitem.Split(",")(0), LTitem.Split(",")(1)})
        Next

        'set up the LineType code column
        col = Me.LineType
        col.ReadOnly = False
        ' The combo column is bound to the lookup table, so a stored code is shown as its text and
        ' a code missing from the table raises DataError.
        MonoComboBoxCell.UseUnderMono(col)
        col.Items.Clear()
        col.DataSource = dtLineType
        col.ValueMember = "LineTypeChr"
        col.DisplayMember = "LineTypeTxt"

        With dtLineFunction
            .Reset()
            .Columns.Add("LineFunctionCode", Type.GetType("System.Int16"))
            .Columns.Add("LineFunctionTxt", Type.GetType("System.String"))
            .PrimaryKey = New DataColumn() {.Columns("LineFunctionCode")}
        End With
        ' Same "code,text|code,text" format as the line type list, but the code column is Int16,
        ' so each code must convert to a number when the row is added.
        LineFunctionStr = My.Resources.RepTemplatesDictLineFunction
        LineFunctionArray = LineFunctionStr.Split("|")
        For Each LFitem As String In LineFunctionArray
            dtLineFunction.Rows.Add({LFitem.Split(",")(0), LFitem.Split(",")(1)})
        Next

        'set up the Function combo column
        col = Me.LineFunctionCol
        col.ReadOnly = False
        MonoComboBoxCell.UseUnderMono(col)
        col.Items.Clear()
        col.DataSource = dtLineFunction
        col.ValueMember = "LineFunctionCode"
        col.DisplayMember = "LineFunctionTxt"

        ' with the DataTable completely set up, bind Binding Source to it
        Me.binding1.DataSource = Me.RepTemplateLines.dtRepTemplateLines
        ' apply sort then to Binding Source
        Me.binding1.Sort = "LineOrder"
        ' attach Binding Source to Grid
        With Me.DataGridView1
            ' With automatic columns off, only the designer columns are shown, each tied to a
            ' table column by the DataPropertyName mappings below.
            .AutoGenerateColumns = False
        End With

        ' populate data columns
        With Me.RepTemplateLines.dtRepTemplateLines
            Me.LineAutoID.DataPropertyName = .LineAutoIDColumn.ColumnName
            Me.RepTemplateID.DataPropertyName = .RepTemplateIDColumn.ColumnName
            Me.FSI.DataPropertyName = .FSIColumn.ColumnName
            Me.UserLineID.DataPropertyName = .UserLineIDColumn.ColumnName
            Me.Description1.DataPropertyName = .Description1Column.ColumnName
            Me.Description2.DataPropertyName = .Description2Column.ColumnName
            Me.Level.DataPropertyName = .LevelColumn.ColumnName
            Me.LineOrder.DataPropertyName = .LineOrderColumn.ColumnName
            Me.ParentLineID.DataPropertyName = .ParentLineIDColumn.ColumnName
            Me.LineFunctionCol.DataPropertyName = .LineFunctionColumn.ColumnName
            Me.LineType.DataPropertyName = .LineTypeColumn.ColumnName
            Me.Subtract.DataPropertyName = .SubtractColumn.ColumnName
            Me.Reverse.DataPropertyName = .ReverseColumn.ColumnName
            Me.Hidden.DataPropertyName = .HiddenColumn.ColumnName

            Me.ThrLow2.DataPropertyName = .ThrLow2Column.ColumnName
            Me.ThrLow1.DataPropertyName = .ThrLow1Column.ColumnName
            Me.ThrHigh1.DataPropertyName = .ThrHigh1Column.ColumnName
            Me.ThrHigh2.DataPropertyName = .ThrHigh2Column.ColumnName

            Me.ThrIsAmount.DataPropertyName = .ThrIsAmountColumn.ColumnName

            Me.LineColour.DataPropertyName = .LineColourColumn.ColumnName
            Me.LineStyle.DataPropertyName = .LineStyleColumn.ColumnName
            Me.StatusCode.DataPropertyName = .StatusCodeColumn.ColumnName
        End With
        ' The grid is bound only after every column has its DataPropertyName, so all columns fill
        ' on the first binding pass.
        Me.DataGridView1.DataSource = binding1

        For Each c As DataGridViewColumn In Me.DataGridView1.Columns
            ' Clicking a header must not re-sort, because row order has to follow LineOrder, which
            ' the insert, delete and swap code depend on.
            c.SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        ' Each column's designer width is recorded as its width at zoom 1 before any zoom is
        ' applied.
        For Each c As DataGridViewColumn In Me.DataGridView1.Columns
            Dim cLI As New ColInfoTag
            cLI.ColWidth = c.Width

            c.Tag = cLI
        Next

        ' Applies the initial setting (off), hiding the technical ID, order, parent, status and
        ' style columns until Ctrl+H toggles them.
        Me.SwitchDGVColumns(Me.ShowHiddenCols)
        Me.DataGridView1.RowHeadersWidthSizeMode = DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridView1.RowHeadersWidth = Me.DataGridView1.ColumnHeadersHeight

        ' Empty threshold cells show "0" rather than blank.
        Me.ThrLow1.DefaultCellStyle.NullValue = "0"
        Me.ThrLow2.DefaultCellStyle.NullValue = "0"
        Me.ThrHigh1.DefaultCellStyle.NullValue = "0"
        Me.ThrHigh2.DefaultCellStyle.NullValue = "0"

        Me.ThrLow1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrLow2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrHigh1.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrHigh2.DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrLow1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrLow2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrHigh1.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.ThrHigh2.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        ' Shares the selector form's binding source so RemoveRepLines can read and move the
        ' selected template position.
        Me.BindingTemplateSelector = RepTemplatesSelector.Binding1

        ' [Form Menu functions]
        Me.ZoomSlider = MainWindow.ZoomSlider
        With Me.ZoomSlider
            .ZoomFactor = 1
            .Enabled = True
            .Visible = True
        End With

        ' Taken last in Load, after all styles are set, so zoom scales from the grid's settled
        ' defaults.
        With Me.DataGridView1
            DefFontSize = .DefaultCellStyle.Font.Size
            DefRowHeight = .RowTemplate.Height
        End With
        ' [Form Menu functions]

        Me.EventLock = False

    End Sub
    ''' <summary>
    ''' Shows or hides the technical columns together and records the state, so the Ctrl+H toggle in
    ''' KeyDown knows which way to switch next.
    ''' </summary>
    Private Sub SwitchDGVColumns(ByVal OnOff As Boolean)
        Me.RepTemplateID.Visible = OnOff
        Me.LineAutoID.Visible = OnOff

        Me.Level.Visible = OnOff
        Me.LineOrder.Visible = OnOff
        Me.ParentLineID.Visible = OnOff

        Me.StatusCode.Visible = OnOff
        Me.LineColour.Visible = OnOff
        Me.LineStyle.Visible = OnOff

        Me.ShowHiddenCols = OnOff
    End Sub

    ''' <summary>
    ''' Picks the template to open: the recently used ID if it still exists, otherwise the first
    ''' template (remembered as recent), otherwise an empty ID for an empty table. The selector is
    ''' shown and the form repainted before lines load.
    ''' </summary>
    Private Sub RepLinesForm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim RepTemplateToOpen As String

        If ServiceMasterData.dtRepTemplates.Rows.Contains(My.Settings.RepLinesRecentID) Then
            RepTemplateToOpen = My.Settings.RepLinesRecentID
        ElseIf ServiceMasterData.dtRepTemplates.Rows.Count > 0 Then
            RepTemplateToOpen = ServiceMasterData.dtRepTemplates(0).RepTemplateID
            My.Settings.RepLinesRecentID = RepTemplateToOpen
        Else
            RepTemplateToOpen = ""
            My.Settings.RepLinesRecentID = ""
        End If

        RepTemplatesSelector.Show()
        Refresh()
        Me.OpenTemplate(RepTemplateToOpen)
    End Sub

    ''' <summary>
    ''' PersistLinesChanges must run first: it reads tbRepTemplateID.Text, which still names the
    ''' template being left until PrepareHeader overwrites it with the new one.
    ''' </summary>
    Public Sub OpenTemplate(ByVal RepTemplateID As String)

        Me.PersistLinesChanges()

        Me.PrepareHeader(RepTemplateID)
        Me.RepTemplateLines.LoadRepTemplateLines(RepTemplateID)
        Me.EnableButtons(True)

        My.Settings.RepLinesRecentID = RepTemplateID
    End Sub
    ''' <summary>
    ''' An unknown or empty ID clears the header and leaves style empty; a found template is marked
    ''' NeedsRecalc while open. If it was already marked on arrival, LinesModified is set so the
    ''' next persist recalculates it.
    ''' </summary>
    Private Sub PrepareHeader(ByVal RepTemplateIdToShow As String)
        Dim DtRow As MainStorageDataSet.RepTemplatesRow

        DtRow = ServiceMasterData.dtRepTemplates.Rows.Find(RepTemplateIdToShow)
        If DtRow Is Nothing Then
            Me.tbRepTemplateID.Text = ""
            Me.xtbRepTemplateName.Text = ""
            Me.CheckBoxStyle.Tag = ""
            LinesModified = False
        Else
            Me.tbRepTemplateID.Text = DtRow.RepTemplateID
            Me.xtbRepTemplateName.Text = DtRow.Description
            Me.CheckBoxStyle.Tag = DtRow.RepStyle
            If DtRow.StatusCode = StatusNeedsRecalcEnum Then
                LinesModified = True
            Else
                LinesModified = False
            End If
            DtRow.StatusCode = StatusNeedsRecalcEnum

            ' The NeedsRecalc flag is saved at once, so the stored status shows the template open
            ' until PersistLinesChanges writes Ok.
            ServiceMasterData.UpdateRepTemplates()
        End If

        ' Style "T" searches upward (Vector -1) and shows the first part of lblStyle's Tag; "A"
        ' searches downward (1) and shows the second; any other value gives 0, no icon and an
        ' empty label.
        Select Case CStr(Me.CheckBoxStyle.Tag)
            Case "T"
                Vector = -1
                Me.CheckBoxStyle.Image = tslblIconTree.Image
                Me.lblStyle.Text = CStr(Me.lblStyle.Tag).Split("|")(0)
            Case "A"
                Vector = 1
                Me.CheckBoxStyle.Image = tslblIconAnglo.Image
                Me.lblStyle.Text = CStr(Me.lblStyle.Tag).Split("|")(1)
            Case Else
                Vector = 0
                Me.CheckBoxStyle.Image = Nothing
                Me.lblStyle.Text = ""
        End Select

    End Sub
    ''' <summary>
    ''' Writes into every row's ParentLineID the value FindParentIdOld returns for that row's index.
    ''' </summary>
    Private Sub RecalculateLinesOLD()  ' this was the 3.1 way
        With Me.DataGridView1
            If .Rows.Count > 0 Then
                Dim c As Integer
                For c = 0 To .Rows.Count - 1
                    .Rows(c).Cells(Me.ParentLineID.Name).Value = Me.FindParentIdOld(c)
                Next
            End If
        End With
    End Sub
    ''' <summary>
    ''' Walks from row Ix toward the first row (Vector not above 0) or the last row (Vector above 0)
    ''' and returns the LineAutoID of the first row whose Level is lower than row Ix's and whose
    ''' LineFunction is not 3. Returns -1 with fewer than two rows or no match. It also forces the
    ''' shared Vector to -1 or 1, so a 0 becomes -1. Example with Vector -1: levels 0,1,2 at rows 0
    ''' to 2, Ix 2 gives row 1's ID.
    ''' </summary>
    Private Function FindParentIdOld(ByVal Ix As Integer) As Long
        Dim LookupRowIx, LastIx As Integer
        Dim LookupRowLevel, CurrRowLevel As Byte
        Dim FoundId As Long = -1

        With Me.DataGridView1
            If .Rows.Count < 2 Then
                Return FoundId
            Else
                If Me.Vector > 0 Then
                    Vector = 1
                    LastIx = .Rows.Count - 1
                Else
                    Vector = -1
                    LastIx = 0
                End If

                ' Row Ix itself is the first one checked, but its level equals CurrRowLevel, so it
                ' never matches.
                CurrRowLevel = Val(.Rows(Ix).Cells(Level.Name).Value.ToString)
                For LookupRowIx = Ix To LastIx Step Vector
                    LookupRowLevel = Val(.Rows(LookupRowIx).Cells(Level.Name).Value.ToString)
                    If LookupRowLevel < CurrRowLevel Then
                        If Not CInt(Val(.Rows(LookupRowIx).Cells(Me.LineFunctionCol.Name).Value.ToString)) = 3 Then
                            FoundId = Val(.Rows(LookupRowIx).Cells(Me.LineAutoID.Name).Value.ToString)
                            Exit For
                        End If
                    End If
                Next
            End If
        End With

        Return FoundId
    End Function

    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        ' The lock and negative indexes screen out changes made during binding setup and
        ' header-cell events.
        If EventLock Or e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub

        'Relies on columns' Enums and can have these hard-coded values only since the user cannot swap columns
        Select Case e.ColumnIndex
            ' A change of amount flag or line type makes the thresholds out of date, so they are
            ' reset for that row.
            Case Me.ThrIsAmount.Index, Me.LineType.Index
                Me.ResetThresholds(e.RowIndex)
                LinesModified = True
                SimplifiedAcctsNeeded = True
            ' A new function can change which flags are allowed, the threshold rule and the row
            ' style, so all three are reset in that order: settings first, since ResetThresholds
            ' and ResetLineStyle read the cleared flags.
            Case Me.LineFunctionCol.Index
                Me.ResetLineSettings(e.RowIndex)
                Me.ResetThresholds(e.RowIndex)
                Me.ResetLineStyle(e.RowIndex)

                LinesModified = True
                SimplifiedAcctsNeeded = True
            ' Hidden only affects appearance, so the line is not marked modified here.
            Case Me.Hidden.Index
                Me.ResetLineStyle(e.RowIndex)
        End Select
    End Sub
    ''' <summary>
    ''' Percentage thresholds on non-text lines take the defaults from My.Settings for their line
    ''' type letter; a null type or an unlisted letter leaves them unchanged. Amount thresholds and
    ''' text lines get zeros, which ResetLineStyle and CellFormatting then display as amounts or
    ''' percentages.
    ''' </summary>
    Private Sub ResetThresholds(ByVal RowIx As Integer)
        With My.Settings

            If (Not CBool(DataGridView1.Item(Me.ThrIsAmount.Name, RowIx).Value)) AndAlso
               (Not CInt(DataGridView1.Item(Me.LineFunctionCol.Name, RowIx).Value) = Me.TextEnum) Then

                If Not IsDBNull(DataGridView1.Item(Me.LineType.Index, RowIx).Value) Then
                    Select Case CStr(DataGridView1.Item(Me.LineType.Index, RowIx).Value)
                        Case "A"
                            DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = .OptionsThrLow11
                            DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = .OptionsThrLow21
                            DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = .OptionsThrHigh11
                            DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = .OptionsThrHigh21
                        Case "L"
                            DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = .OptionsThrLow12
                            DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = .OptionsThrLow22
                            DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = .OptionsThrHigh12
                            DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = .OptionsThrHigh22
                        Case "I"
                            DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = .OptionsThrLow13
                            DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = .OptionsThrLow23
                            DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = .OptionsThrHigh13
                            DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = .OptionsThrHigh23
                        Case "E"
                            DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = .OptionsThrLow14
                            DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = .OptionsThrLow24
                            DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = .OptionsThrHigh14
                            DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = .OptionsThrHigh24
                        Case "C"
                            DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = .OptionsThrLow15
                            DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = .OptionsThrLow25
                            DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = .OptionsThrHigh15
                            DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = .OptionsThrHigh25
                        Case "X"
                            DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = .OptionsThrLow16
                            DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = .OptionsThrLow26
                            DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = .OptionsThrHigh16
                            DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = .OptionsThrHigh26
                    End Select
                End If
            Else
                ' Also reached for text lines, whose thresholds are zeroed whatever the amount
                ' flag says.
                DataGridView1.Item(Me.ThrLow1.Index, RowIx).Value = 0
                DataGridView1.Item(Me.ThrLow2.Index, RowIx).Value = 0
                DataGridView1.Item(Me.ThrHigh1.Index, RowIx).Value = 0
                DataGridView1.Item(Me.ThrHigh2.Index, RowIx).Value = 0

            End If
        End With
    End Sub
    ''' <summary>
    ''' Checkbox cells stay dirty until the cell is left; committing at once makes CellValueChanged
    ''' fire at the click, so ResetThresholds and ResetLineStyle react straight away.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellDirtyStateChanged
        Select Case Me.DataGridView1.CurrentCell.ColumnIndex
            Case Me.Subtract.Index, Me.Reverse.Index, Me.Hidden.Index, Me.ThrIsAmount.Index
                Me.DataGridView1.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End Select

    End Sub
    ''' <summary>
    ''' Shows the Level of the current line in the toolbar box; no current row means nothing to
    ''' show.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub

        Dim i As Integer = Me.DataGridView1.CurrentRow.Index

        ' show the level of the selected line
        Me.tsTextBoxLevel.Text = Me.DataGridView1.Item(Me.Level.Name, i).Value.ToString
    End Sub
    ''' <summary>
    ''' Runs for every painted cell, so it works out display text, number format, row colours and
    ''' zoom sizes on each paint rather than storing them.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Dim Level As Byte = Val(DataGridView1.Item(Me.Level.Name, e.RowIndex).Value.ToString)

        Select Case e.ColumnIndex
            Case Me.Description1.Index, Me.Description2.Index
                If DataGridView1.Item(e.ColumnIndex, e.RowIndex).IsInEditMode Then
                    e.Value = Trim(e.Value.ToString)
                Else
                    ' Indentation is display only: a Level 2 "Sales" is shown as four spaces plus
                    ' "Sales" while the stored value stays trimmed, and edit mode shows the
                    ' trimmed text.
                    e.Value = Me.IndentChr(Level) & Trim(e.Value.ToString)
                End If

            ' While editing, "G" shows the raw number; otherwise amounts use "N0" and percentages
            ' "P1", so a stored 0.05 is shown as 5.0 %.
            Case Me.ThrLow1.Index, Me.ThrLow2.Index, Me.ThrHigh1.Index, Me.ThrHigh2.Index
                If DataGridView1.Item(e.ColumnIndex, e.RowIndex).IsInEditMode Then
                    e.CellStyle.Format = "G"
                Else
                    If DataGridView1.Item(Me.ThrIsAmount.Name, e.RowIndex).Value Then
                        e.CellStyle.Format = "N0"
                    Else
                        e.CellStyle.Format = "P1"
                    End If
                End If
            ' Status 0 shows blank; status 3, set by DataError after a rejected line type, shows
            ' the reset message until CellValidated clears it.
            Case Me.StatusCode.Index
                Select Case Val(DataGridView1.Item(e.ColumnIndex, e.RowIndex).Value.ToString)
                    Case Me.StatusOkEnum
                        e.Value = ""
                    Case Me.StatusNeedsRecalcEnum, Me.SumEnum
                        ' do nothing
                    Case Me.TextEnum
                        e.Value = "Line Type reset to null."
                End Select
        End Select

        ' style settings update
        With Me.DataGridView1.Rows(e.RowIndex)
            Dim c As Integer, ls As Integer
            c = CInt(.Cells(Me.LineColour.Index).Value)
            ' A colour of 0 means no colour was set, and the row keeps its current back colour.
            If Not c = 0 Then .DefaultCellStyle.BackColor = Color.FromArgb(c)
            ls = CInt(.Cells(Me.LineStyle.Index).Value)

            '######################  SET  TEXTFONT  COLOR
            Select Case ls
                Case 1 ' normal
                    .DefaultCellStyle.ForeColor = Color.Black
                    .DefaultCellStyle.Font = Nothing
                Case 2 ' bold
                    .DefaultCellStyle.ForeColor = Color.Black
                    .DefaultCellStyle.Font = New Font(Me.DataGridView1.DefaultCellStyle.Font, FontStyle.Bold)
                Case 3 ' less important grey
                    .DefaultCellStyle.ForeColor = Color.Gray
                    .DefaultCellStyle.Font = Nothing
                Case 4 ' Text or Sep lines
                    .DefaultCellStyle.ForeColor = Color.DarkBlue
                    .DefaultCellStyle.Font = Nothing

                ' An unset or unknown style falls back to normal black text.
                Case Else
                    .DefaultCellStyle.ForeColor = Color.Black
                    .DefaultCellStyle.Font = Nothing
            End Select
            '######################  SET  TEXTFONT  COLOR
        End With


        ' [Form Menu functions]

        Dim F As New Font(e.CellStyle.Font.FontFamily,
                          CSng(Me.DefFontSize * Me.ZoomFactor),
                          Me.DataGridView1.Item(e.ColumnIndex, e.RowIndex).InheritedStyle.Font.Style)
        e.CellStyle.Font = F

        Dim column As DataGridViewColumn = Me.DataGridView1.Columns(e.ColumnIndex)
        Dim row As DataGridViewRow = Me.DataGridView1.Rows(e.RowIndex)

        Dim HCS As DataGridViewCell = column.HeaderCell
        If HCS.HasStyle AndAlso HCS.Style.Font IsNot Nothing Then
            Dim FF As New Font(HCS.Style.Font.FontFamily, CSng(Me.DefFontSize * Me.ZoomFactor),
                               HCS.Style.Font.Style)
            HCS.Style.Font = FF
        End If

        ' Column width and row height are also set here from the zoom-1 values, so a zoom of 1.5
        ' turns a 100-pixel column into 150 on the next paint.
        Dim ci As ColInfoTag = column.Tag
        If Not ci Is Nothing Then column.Width = ci.ColWidth * Me.ZoomFactor

        row.Height = Me.DefRowHeight * Me.ZoomFactor
        ' [Form Menu functions]


    End Sub
    ''' <summary>
    ''' Returns IndentCharTag repeated IndLevel times; 0 gives an empty string.
    ''' </summary>
    Private Function IndentChr(ByVal IndLevel As Byte) As String
        Dim Ix As Integer
        Dim Indent As String = ""
        If IndLevel < 1 Then Return Indent
        For Ix = 1 To IndLevel
            Indent &= Me.IndentCharTag
        Next
        Return Indent
    End Function
    ''' <summary>
    ''' Picks style and colour in priority order: text function (bold, white), then hidden (grey,
    ''' white), then function 0 or 1 (style 4, white), else normal with a colour chosen by Level.
    ''' Levels above 8 all use the level 9 colour.
    ''' </summary>
    Private Sub ResetLineStyle(ByVal RowIx As Integer)
        Dim LnSt, Clr As Integer
        Dim Level As Byte
        Level = Val(DataGridView1.Item(Me.Level.Name, RowIx).Value.ToString)

        With DataGridView1.Rows(RowIx)
            If CInt(.Cells(Me.LineFunctionCol.Name).Value) = Me.TextEnum Then
                LnSt = 2
                Clr = Color.White.ToArgb
            ElseIf .Cells("Hidden").Value Then
                LnSt = 3
                Clr = Color.White.ToArgb
            ElseIf CInt(.Cells(Me.LineFunctionCol.Name).Value) = 0 OrElse CInt(.Cells(Me.LineFunctionCol.Name).Value) = 1 Then
                LnSt = 4
                Clr = Color.White.ToArgb
            Else
                LnSt = 1

                Select Case Level ' ConvStyleIx
                    Case 0
                        Clr = My.Settings.OptionsDefLineColourLevel0.ToArgb
                    Case 1
                        Clr = My.Settings.OptionsDefLineColourLevel1.ToArgb
                    Case 2
                        Clr = My.Settings.OptionsDefLineColourLevel2.ToArgb
                    Case 3
                        Clr = My.Settings.OptionsDefLineColourLevel3.ToArgb
                    Case 4
                        Clr = My.Settings.OptionsDefLineColourLevel4.ToArgb
                    Case 5
                        Clr = My.Settings.OptionsDefLineColourLevel5.ToArgb
                    Case 6
                        Clr = My.Settings.OptionsDefLineColourLevel6.ToArgb
                    Case 7
                        Clr = My.Settings.OptionsDefLineColourLevel7.ToArgb
                    Case 8
                        Clr = My.Settings.OptionsDefLineColourLevel8.ToArgb
                    Case Else
                        Clr = My.Settings.OptionsDefLineColourLevel9.ToArgb
                End Select

            End If
            .Cells(Me.LineColour.Index).Value = Clr
            .Cells(Me.LineStyle.Index).Value = LnSt
        End With
        ' The refresh repaints the grid so CellFormatting applies the new colour and style at
        ' once.
        DataGridView1.Refresh()
    End Sub
    ''' <summary>
    ''' A text line (function 3) cannot keep any of the numeric flags or an FSI, so they are
    ''' cleared; other functions are left as they are.
    ''' </summary>
    Private Sub ResetLineSettings(ByVal RowIx As Integer)
        Dim FType As Integer
        With DataGridView1.Rows(RowIx)
            FType = CInt(.Cells(Me.LineFunctionCol.Name).Value)

            Select Case FType
                Case 3
                    .Cells(Me.Hidden.Name).Value = False
                    .Cells(Me.Reverse.Name).Value = False
                    .Cells(Me.Subtract.Name).Value = False
                    .Cells(Me.ThrIsAmount.Name).Value = False
                    .Cells(Me.FSI.Name).Value = ""
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Percentages are stored as fractions but edited as whole numbers: a stored 0.05 becomes 5
    ''' when editing starts, and CellEndEdit divides it back. Description edits start from the
    ''' trimmed text, dropping the display indent.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit
        'Relies on columns' Enums and can have these hard-coded values only since the user cannot swap columns
        Dim cell As DataGridViewCell
        Select Case e.ColumnIndex
            Case Me.ThrLow1.Index, Me.ThrLow2.Index, Me.ThrHigh1.Index, Me.ThrHigh2.Index
                cell = DataGridView1.Item(e.ColumnIndex, e.RowIndex)
                If Not CBool(DataGridView1.Item(Me.ThrIsAmount.Name, e.RowIndex).Value) Then cell.Value = Val(cell.Value.ToString) * 100

            Case Me.Description1.Index, Me.Description2.Index
                cell = DataGridView1.Item(e.ColumnIndex, e.RowIndex)
                cell.Value = Trim(cell.Value.ToString)
        End Select
    End Sub

    Private Sub DataGridView1_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridView1.CellValidating
        ' e.FormattedValue = the new value about to be committed
        Dim cell As DataGridViewCell
        Dim newValString As String

        ' Cancelling keeps the user in the cell with the rejected text until it is corrected.
        cell = DataGridView1.Item(e.ColumnIndex, e.RowIndex)

        Try
            e.Cancel = False
            newValString = e.FormattedValue.ToString

            Select Case e.ColumnIndex
                ' FSI allows up to 16 characters and UserLineID up to 24, and neither may contain
                ' a space.
                Case Me.FSI.Index, Me.UserLineID.Index
                    If Len(newValString) > 16 And Me.FSI.Index = e.ColumnIndex _
                    Or Len(newValString) > 24 And Me.UserLineID.Index = e.ColumnIndex Then
                        MsgBox(My.Resources.StructureFormMsgFieldTooLong, MsgBoxStyle.Exclamation,
                               My.Application.Info.Title)
                        e.Cancel = True
                    ElseIf newValString.Contains(" ") Then
                        MsgBox(My.Resources.StructureFormMsgInvalidChars, MsgBoxStyle.Exclamation,
                               My.Application.Info.Title)
                        e.Cancel = True
                    End If
                Case Me.Description1.Index, Me.Description2.Index
                    If Len(newValString) > 160 Then
                        MsgBox(My.Resources.StructureFormMsgFieldTooLong, MsgBoxStyle.Exclamation,
                               My.Application.Info.Title)
                        e.Cancel = True
                    End If
            End Select

            If e.Cancel Then
            End If

        Catch
            e.Cancel = False

        End Try

    End Sub

    ''' <summary>
    ''' Status 3 (line type reset) is cleared to Ok once a cell in the row has passed validation, so
    ''' the reset message shows only until the next edit.
    ''' </summary>
    Private Sub DataGridView1_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValidated
        If CInt(DataGridView1.Item("StatusCode", e.RowIndex).Value) = 3 Then
            DataGridView1.Item("StatusCode", e.RowIndex).Value = StatusOkEnum

        End If
    End Sub

    ''' <summary>
    ''' Every completed edit marks the lines modified. Descriptions are trimmed; a threshold that
    ''' does not parse becomes 0; a percentage between -100 and 100 is divided by 100 (7.5 becomes
    ''' 0.075), and one outside that range becomes 0.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        'Relies on columns' Enums and can have these hard-coded values only since the user cannot swap columns
        Dim cell As DataGridViewCell, RetDecVal As Boolean, NewDecVal As Decimal

        Select Case e.ColumnIndex
            Case Me.Description1.Index, Me.Description2.Index
                cell = DataGridView1.Item(e.ColumnIndex, e.RowIndex)
                cell.Value = Trim(cell.Value.ToString)

            Case Me.ThrLow1.Index, Me.ThrLow2.Index, Me.ThrHigh1.Index, Me.ThrHigh2.Index
                cell = DataGridView1.Item(e.ColumnIndex, e.RowIndex)
                RetDecVal = Decimal.TryParse(cell.Value.ToString, NewDecVal)
                If RetDecVal Then
                    ' Amounts are stored exactly as parsed, with no range check.
                    If DataGridView1.Item("ThrIsAmount", e.RowIndex).Value Then
                        ' amounts are kept as entered
                    Else
                        If NewDecVal >= -100 And NewDecVal <= 100 Then
                            cell.Value = NewDecVal / 100
                        Else
                            cell.Value = 0
                        End If
                    End If
                Else
                    cell.Value = 0
                End If
        End Select
        Me.LinesModified = True
        Me.SimplifiedAcctsNeeded = True
    End Sub

    ''' <summary>
    ''' Every grid data error is absorbed rather than raised. A line type code that is missing from
    ''' the lookup table raises an ArgumentException, and then the type is blanked and the status
    ''' set to 3, which CellFormatting shows as a message.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        ' this handles all exceptions in the current cell when this event was raised

        e.Cancel = True
        e.ThrowException = False
        If TypeOf e.Exception Is ArgumentException And e.ColumnIndex = Me.DataGridView1.Columns("LineType").Index Then
            DataGridView1.Item("LineType", e.RowIndex).Value = ""
            DataGridView1.Item("StatusCode", e.RowIndex).Value = 3
            e.ThrowException = False
            e.Cancel = True
        End If

    End Sub

    ''' <summary>
    ''' The new template is created by the dialog; both flags are set whatever the dialog returns.
    ''' </summary>
    Private Sub tsbtnNewTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnNewTemplate.Click
        NewRepTemplateDialog.ShowDialog()
        Me.LinesModified = True
        Me.SimplifiedAcctsNeeded = True
    End Sub
    ''' <summary>
    ''' Gives other forms the delete action with its confirmation prompt.
    ''' </summary>
    Public Sub DelTemplate()
        Me.tsbtnDelTemplate.PerformClick()
    End Sub
    Private Sub tsbtnDelTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDelTemplate.Click
        Select Case MsgBox(My.Resources.ReportsFormMsgConfirmDel, MsgBoxStyle.Question + _
        MsgBoxStyle.YesNo, My.Application.Info.Title)
            Case MsgBoxResult.Yes
                RemoveRepLines()
        End Select

    End Sub

    ''' <summary>
    ''' Deletes the open template's lines and its header row, clears the header, then opens the
    ''' template one position before it in the selector. Example: deleting at position 3 opens
    ''' position 2; at position 0 it stays 0; with no templates left ix becomes -1 and nothing
    ''' opens.
    ''' </summary>
    Public Sub RemoveRepLines()
        Dim ix As Integer, drv As DataRowView, DtRow As DataRow

        ' The position is read before anything is deleted, because deleting the header row changes
        ' the selector's list.
        ix = Me.BindingTemplateSelector.Position
        With Me.RepTemplateLines
            Me.RepTemplateLines.dtRepTemplateLines.Rows.Clear()
            .PurgeRepTemplateLines(Me.tbRepTemplateID.Text)
        End With

        DtRow = ServiceMasterData.dtRepTemplates.Rows.Find(Me.tbRepTemplateID.Text)
        If Not DtRow Is Nothing Then
            DtRow.Delete()
            ServiceMasterData.UpdateRepTemplates()
        End If

        Me.tbRepTemplateID.Text = ""
        Me.xtbRepTemplateName.Text = ""
        Me.CheckBoxStyle.Tag = ""
        Me.CheckBoxStyle.Image = Nothing
        Me.lblStyle.Text = ""
        Me.EnableButtons(True)

        Me.SimplifiedAcctsNeeded = True

        ' select the template before the deleted one if possible
        ix = ix - 1
        If ix < 0 Then ix = 0
        If ix >= Me.BindingTemplateSelector.Count Then ix = Me.BindingTemplateSelector.Count - 1

        If ix > -1 Then
            Me.BindingTemplateSelector.Position = ix
            drv = Me.BindingTemplateSelector.Item(Me.BindingTemplateSelector.Position)
            Me.OpenTemplate(drv("RepTemplateID"))
        End If

    End Sub
    ''' <summary>
    ''' Any change to the shown ID disables the toolbar, so the callers that change it must call
    ''' EnableButtons(True) afterwards, as OpenTemplate, RemoveRepLines and CloseViewedTemplate do.
    ''' </summary>
    Private Sub tbRepTemplateID_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRepTemplateID.TextChanged
        Me.EnableButtons(False)
    End Sub
    ''' <summary>
    ''' Saves the open lines, then empties the grid and header so no template is shown.
    ''' </summary>
    Public Sub CloseViewedTemplate()
        With Me.RepTemplateLines
            .UpdateRepTemplateLines()
            .dtRepTemplateLines.Rows.Clear()
        End With

        Me.tbRepTemplateID.Text = ""
        Me.xtbRepTemplateName.Text = ""
        Me.CheckBoxStyle.Image = Nothing
        Me.CheckBoxStyle.Tag = ""
        Me.lblStyle.Text = ""
        Me.EnableButtons(True)
    End Sub

    ''' <summary>
    ''' The name is written only to the header row of the open template; with no template open
    ''' nothing is saved.
    ''' </summary>
    Private Sub tbRepTemplateName_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles xtbRepTemplateName.Validated

        Dim dtr As MainStorageDataSet.RepTemplatesRow = ServiceMasterData.dtRepTemplates.Rows.Find(Me.tbRepTemplateID.Text)

        If dtr Is Nothing Then Return

        dtr.Description = Me.xtbRepTemplateName.Text

        ServiceMasterData.UpdateRepTemplates()
        RepTemplatesSelector.RefreshData()

    End Sub

    ''' <summary>
    ''' False disables every toolbar button except New Template. True enables them, then allows
    ''' inserts only with a template ID and a style, and Delete Line only when inserts are allowed
    ''' and rows exist.
    ''' </summary>
    Private Sub EnableButtons(ByVal AllOnOff As Boolean)
        Dim btn As ToolStripButton

        For Each item As ToolStripItem In Me.MainMenuToolStrip.Items
            btn = TryCast(item, ToolStripButton)
            If Not btn Is Me.tsbtnNewTemplate And Not btn Is Nothing Then btn.Enabled = AllOnOff
        Next

        Me.tsTextBoxLevel.Enabled = AllOnOff
        If AllOnOff Then
            If Me.tbRepTemplateID.Text = "" Or Me.CheckBoxStyle.Tag.ToString = "" Then
                Me.tsbtnInsertLine.Enabled = False
            Else
                Me.tsbtnInsertLine.Enabled = True
            End If
            Me.tsbtnInsertSep.Enabled = Me.tsbtnInsertLine.Enabled
            If Me.tsbtnInsertLine.Enabled And Me.DataGridView1.Rows.Count > 0 Then
                Me.tsbtnDelLine.Enabled = True
            Else
                Me.tsbtnDelLine.Enabled = False
            End If
        End If
        ' The name box can only be edited while a template is open.
        If Me.tbRepTemplateID.Text = "" Then
            Me.xtbRepTemplateName.Enabled = False
        Else
            Me.xtbRepTemplateName.Enabled = True
        End If
    End Sub

    Private Sub tsbtnInsertLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnInsertLine.Click
        Me.InsertLine()
    End Sub
    Private Sub tsbtnInsertSep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnInsertSep.Click
        Me.InsertLine(True)
    End Sub
    ''' <summary>
    ''' Places the new line just after the current line by LineOrder (the last line if there is no
    ''' current cell, first if the grid is empty). Example: current LineOrder 5; orders 6 and 7
    ''' become 7 and 8, and the new line gets 6. With an empty grid OrderValue is -1, so the new
    ''' line gets 0.
    ''' </summary>
    Private Sub InsertLine(Optional ByVal SepLine As Boolean = False)
        Dim CurrColIx, CurrRowIx, OrderValue, FirstDisplayedIx As Integer


        If Me.tbRepTemplateID.Text = "" Then Exit Sub
        ' new row is added as new line depending on the current column and current row

        With Me.DataGridView1
            FirstDisplayedIx = .FirstDisplayedScrollingRowIndex
            If .Rows.Count > 0 Then
                If Not .CurrentCell Is Nothing Then
                    CurrRowIx = .CurrentCell.RowIndex
                    CurrColIx = .CurrentCell.ColumnIndex
                    OrderValue = Val(.Rows(CurrRowIx).Cells("LineOrder").Value.ToString)
                Else
                    CurrColIx = Me.FSI.Index
                    CurrRowIx = .Rows.Count - 1
                    OrderValue = Val(.Rows(CurrRowIx).Cells("LineOrder").Value.ToString)
                End If
            Else
                CurrRowIx = -1
                CurrColIx = Me.FSI.Index
                OrderValue = -1
            End If
        End With

        ' increment order by 1 of all lines after this one
        Dim drv As DataRowView, DvOrderValue As Integer
        ' Shifting the later lines first frees the order value the new line takes, keeping
        ' LineOrder unique and without gaps.
        For Each drv In Me.binding1.List
            DvOrderValue = Val(drv.Item("LineOrder").ToString)
            If DvOrderValue > OrderValue Then
                DvOrderValue += 1
                drv.Item("LineOrder") = DvOrderValue
            End If
        Next


        ' grab a new row from the objects dataview
        Dim newRowDV As DataRowView
        With binding1
            .AllowNew = True
            newRowDV = .AddNew()
            ' populate the new line values as needed
            newRowDV("LineOrder") = OrderValue + 1
            newRowDV("RepTemplateID") = Trim(tbRepTemplateID.Text)
            newRowDV("FSI") = ""
            If SepLine Then
                ' A separator is a text line (function 3), so ResetThresholds and ResetLineStyle
                ' below give it zero thresholds and the text style.
                newRowDV("LineFunction") = 3
            End If
            ' Committing the new row lets the LineOrder sort place it, so IndexOf below returns
            ' its sorted position. FindNeighbouringLevel relies on that position. (Mono's grid
            ' appends a row for the committed one, so the binding is reset to line up again.)
            newRowDV.EndEdit() : Me.binding1.ResetBindings(False)

            ' then, final setup; retrieve the index of the just added row
            CurrRowIx = .IndexOf(newRowDV)
            ' update LineLevels etc
            newRowDV("Level") = FindNeighbouringLevel(CurrRowIx)
            ' update infoline
            Me.tsTextBoxLevel.Text = newRowDV("Level").ToString

            ' Commits the Level written after the row was added.
            Me.binding1.EndEdit()
        End With

        ' save the changes
        Me.RepTemplateLines.UpdateRepTemplateLines()
        ' Saving and reloading puts the committed lines back into the table before the row's
        ' thresholds and style are reset by index.
        Me.RepTemplateLines.LoadRepTemplateLines(Me.tbRepTemplateID.Text)

        Me.LinesModified = True
        Me.SimplifiedAcctsNeeded = True

        Me.EnableButtons(True)

        ResetThresholds(CurrRowIx)
        ResetLineStyle(CurrRowIx)

        ' move down a line if this is intended to be a Separator Line
        If SepLine And CurrRowIx < binding1.Count - 1 Then
            CurrRowIx += 1
        End If

        With DataGridView1
            ' The scroll position saved before the insert is restored, as long as that row still
            ' exists.
            If FirstDisplayedIx > -1 And FirstDisplayedIx < .Rows.Count Then
                .FirstDisplayedScrollingRowIndex = FirstDisplayedIx
            End If

            If CurrRowIx > -1 AndAlso CurrColIx > -1 Then
                .CurrentCell = .Item(CurrColIx, CurrRowIx)
                .CurrentCell.Selected = True
            End If
        End With
    End Sub
    ''' <summary>
    ''' Copies the level of the row next to Ix in the direction of Vector: for style "T" the row
    ''' above, for "A" the row below. It returns 0 when there is no such row or Vector is 0.
    ''' Example: style "T", new row at index 4 gets row 3's Level.
    ''' </summary>
    Private Function FindNeighbouringLevel(ByVal Ix As Integer) As Byte
        ' Vector signifies the search Direction and can be {-1; 0; 1}
        Dim NewLevel As Byte

        With Me.DataGridView1
            Ix += Vector
            If Ix = -1 Or Ix = .Rows.Count Or Vector = 0 Then
                NewLevel = 0
            Else
                NewLevel = Val(.Rows(Ix).Cells("Level").Value.ToString)
            End If
        End With
        Return NewLevel
    End Function

    ''' <summary>
    ''' Delete removes the current line; Ctrl with I, H or the arrow keys runs insert, the
    ''' hidden-column toggle, move up/down and outdent/indent. SuppressKeyPress stops the grid from
    ''' also acting on the key.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.Delete
                e.SuppressKeyPress = True
                Me.tsbtnDelLine.PerformClick()
            Case Keys.I
                If e.Control Then
                    e.SuppressKeyPress = True
                    Me.tsbtnInsertLine.PerformClick()
                End If
            Case Keys.H
                ' user wants to toggle Hidden Columns
                If e.Control Then
                    e.SuppressKeyPress = True
                    SwitchDGVColumns(Not Me.ShowHiddenCols)
                End If
            Case Keys.Up
                If e.Control Then
                    e.SuppressKeyPress = True
                    Me.tsbtnUp.PerformClick()
                End If
            Case Keys.Down
                If e.Control Then
                    e.SuppressKeyPress = True
                    Me.tsbtnDown.PerformClick()
                End If
            Case Keys.Left
                If e.Control Then
                    e.SuppressKeyPress = True
                    Me.tsbtnLeft.PerformClick()
                End If
            Case Keys.Right
                If e.Control Then
                    e.SuppressKeyPress = True
                    Me.tsbtnRight.PerformClick()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Removes the current line and moves every later LineOrder down by one so the orders stay
    ''' without gaps. Example: deleting order 4 of 0 to 6 turns 5 and 6 into 4 and 5. The cursor
    ''' then moves to the same column on the same index, or on the previous row if the last line was
    ''' deleted.
    ''' </summary>
    Private Sub tsbtnDelLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDelLine.Click
        ' deleting a line can be done by selecting an entire row
        Dim col, CurrRow, ReqLineOrder, ThisLineOrder As Integer
        Dim CurrDvLine As DataRowView

        With Me.DataGridView1
            ' if all rows have been deleted there is no current cell
            If .CurrentCell Is Nothing Then Exit Sub
            CurrRow = .CurrentCell.RowIndex
            col = .CurrentCell.ColumnIndex
            ReqLineOrder = Val(.Rows(CurrRow).Cells("LineOrder").Value.ToString)

            ' remove the CurrentLine
        End With

        Me.binding1.RemoveAt(CurrRow)
        Me.binding1.EndEdit()

        For Each CurrDvLine In Me.binding1.List
            ThisLineOrder = Val(CurrDvLine.Item("LineOrder").ToString)
            If ThisLineOrder > ReqLineOrder Then
                ThisLineOrder -= 1
                CurrDvLine.Item("LineOrder") = ThisLineOrder
            End If
        Next
        ' and flag that the table has been modified
        Me.binding1.EndEdit()
        Me.LinesModified = True

        Me.SimplifiedAcctsNeeded = True

        Me.EnableButtons(True)

        ' check whether the deleted line was the last one in the grid
        If CurrRow > Me.binding1.Count - 1 Then CurrRow -= 1

        If CurrRow > -1 AndAlso col > -1 Then
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(col, CurrRow)
            Me.DataGridView1.CurrentCell.Selected = True
        End If
    End Sub
    Private Sub tsbtnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnUp.Click
        Me.SwapLines(-1)
    End Sub
    Private Sub tsbtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnDown.Click
        Me.SwapLines(1)
    End Sub
    ''' <summary>
    ''' Moves the current line one place by swapping its LineOrder with the neighbour's; the sorted
    ''' binding then swaps the two rows. Moves past the first or last row are ignored, and the
    ''' cursor follows the line to NewRow.
    ''' </summary>
    Private Sub SwapLines(ByVal Vec As Integer)
        Dim col, CurrRow, NewRow, ThisOrder, OtherOrder As Integer
        Dim drv1, drv2 As DataRowView, bs As BindingSource

        With Me.DataGridView1
            ' if all rows have been deleted there is no current cell
            If .CurrentCell Is Nothing Then Exit Sub

            col = .CurrentCell.ColumnIndex
            CurrRow = .CurrentCell.RowIndex
            NewRow = CurrRow + Vec
            If NewRow < 0 Or NewRow > .Rows.Count - 1 Then Exit Sub

        End With

        bs = Me.binding1

        drv1 = TryCast(bs(CurrRow), DataRowView)
        drv2 = TryCast(bs(NewRow), DataRowView)

        ThisOrder = Val(drv1("LineOrder").ToString)
        OtherOrder = Val(drv2("LineOrder").ToString)
        drv1("LineOrder") = OtherOrder
        drv2("LineOrder") = ThisOrder

        bs.EndEdit()
        ' only now release the Binding Source
        bs = Nothing

        Me.LinesModified = True
        ' the visible effects - update the View
        Me.EnableButtons(True)

        If col > -1 Then
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(col, NewRow)
            Me.DataGridView1.CurrentCell.Selected = True
        End If
    End Sub

    Private Sub tsbtnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnLeft.Click
        Me.ChangeLevel(-1)
    End Sub
    Private Sub tsbtnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnRight.Click
        Me.ChangeLevel(1)
    End Sub
    ''' <summary>
    ''' Moves the current line's Level by lvlVector and clamps it to 0 to 9, so outdenting level 0
    ''' or indenting level 9 changes nothing. The style is then reset because the colour depends on
    ''' the level.
    ''' </summary>
    Private Sub ChangeLevel(ByVal lvlVector As SByte)
        Dim col, CurrRow As Integer, Level As SByte
        Dim drv As DataRowView

        With Me.DataGridView1
            If .CurrentCell Is Nothing Then Exit Sub
            col = .CurrentCell.ColumnIndex
            CurrRow = .CurrentCell.RowIndex

        End With

        drv = TryCast(Me.binding1(CurrRow), DataRowView)
        Level = Val(drv("Level").ToString)
        Level += lvlVector
        If Level > 9 Then Level = 9
        If Level < 0 Then Level = 0
        drv("Level") = Level
        Me.binding1.EndEdit()
        Me.tsTextBoxLevel.Text = Level.ToString     ' this maybe unnecessary considering that the CellValueChanged event does the same, but thats also the case with other controls on screen

        Me.LinesModified = True
        Me.EnableButtons(True)
        Me.DataGridView1.CurrentCell = Me.DataGridView1.Item(col, CurrRow)
        Me.DataGridView1.CurrentCell.Selected = True
        Me.ResetLineStyle(CurrRow)
        DataGridView1.Refresh()

    End Sub


    ''' <summary>
    ''' Lines are persisted first, so a recalculation also sets SimplifiedAcctsNeeded before it is
    ''' checked. Simplified accounts are only generated when structure accounts are not in use.
    ''' </summary>
    Private Sub RepTemplatesEditor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.PersistLinesChanges()

        If Me.SimplifiedAcctsNeeded AndAlso Not My.Settings.p_UseStructureAccounts Then
            With New AccountsGenerator
                .PopulateSimplifiedAccounts()
            End With
        End If

        RepTemplatesSelector.Close()
    End Sub
    ''' <summary>
    ''' Does nothing when no template is open. Otherwise it saves the lines, recalculates them when
    ''' LinesModified is set (then clears it and asks for simplified accounts), and marks the
    ''' template Ok, undoing the NeedsRecalc mark from PrepareHeader.
    ''' </summary>
    Private Sub PersistLinesChanges()
        Dim RepDtRow As MainStorageDataSet.RepTemplatesRow

        If Not Me.tbRepTemplateID.Text = "" Then ' e.g. the last template had all lines deleted

            ' flush the current displayed lines from the view to the dataTable
            Me.RepTemplateLines.UpdateRepTemplateLines()
            If Me.LinesModified Then
                Dim RTE As New RepTemplatesEngine
                RTE.RecalculateLines(Me.tbRepTemplateID.Text)
                Me.LinesModified = False
                Me.SimplifiedAcctsNeeded = True
            End If

            RepDtRow = ServiceMasterData.dtRepTemplates.Rows.Find(Me.tbRepTemplateID.Text)
            If Not RepDtRow Is Nothing Then
                RepDtRow.StatusCode = StatusOkEnum
                ServiceMasterData.UpdateRepTemplates()
            End If
        End If

    End Sub
    Private Sub RepTemplatesEditor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    ''' <summary>
    ''' Opens the colour dialog preset to the current line's stored colour and writes the chosen
    ''' colour back as an ARGB integer; no current row means no dialog.
    ''' </summary>
    Private Sub tsbtnColour_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsbtnColour.Click
        Dim MyDialog As New ColorDialog
        Dim R As DialogResult

        If Me.DataGridView1.CurrentRow Is Nothing Then Exit Sub

        With MyDialog
            .Color = Color.FromArgb(CInt(Me.DataGridView1.CurrentRow.Cells(Me.LineColour.Index).Value))
            ' Keeps the user from selecting a custom color.
            .AnyColor = False
            .AllowFullOpen = True
            ' The dialog starts with the basic palette and an empty custom colour list.
            .FullOpen = False
            .CustomColors = New Integer() {}
            R = MyDialog.ShowDialog()
            If R = Windows.Forms.DialogResult.OK Then
                Me.DataGridView1.CurrentRow.Cells(Me.LineColour.Index).Value = .Color.ToArgb
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies ResetLineStyle to every row, replacing any manual colours with the defaults for each
    ''' line's function, hidden flag and level.
    ''' </summary>
    Private Sub ResetLineColoursToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetLineColoursToolStripMenuItem.Click
        For Each r As DataGridViewRow In Me.DataGridView1.Rows
            Me.ResetLineStyle(r.Index)
        Next
    End Sub

    Private Sub xtbRepTemplateName_Enter(sender As Object, e As EventArgs) Handles xtbRepTemplateName.Enter
        ' The menu strip is disabled while the name is being edited and enabled again when focus
        ' leaves the box.
        Me.MainMenuToolStrip.Enabled = False
    End Sub

    Private Sub tbRepTemplateName_Leave(sender As Object, e As EventArgs) Handles xtbRepTemplateName.Leave
        Me.MainMenuToolStrip.Enabled = True
    End Sub
    Private Sub ToolStripMain_SizeChanged(sender As Object, e As EventArgs) Handles MainMenuToolStrip.SizeChanged
        ' Below the threshold (item widths plus 25 pixels) the five main buttons show only their
        ' images; at or above it they show image and text.
        If Me.Width < Me.RibbonThr + 25 Then
            For Each btn As ToolStripButton In {
                Me.tsbtnNewTemplate, Me.tsbtnDelTemplate,
                Me.tsbtnInsertLine, Me.tsbtnInsertSep, Me.tsbtnDelLine}
                btn.DisplayStyle = ToolStripItemDisplayStyle.Image
                btn.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
            Next
        Else
            For Each btn As ToolStripButton In {
                Me.tsbtnNewTemplate, Me.tsbtnDelTemplate,
                Me.tsbtnInsertLine, Me.tsbtnInsertSep, Me.tsbtnDelLine}
                btn.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
                btn.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
            Next
        End If
        ' Keeps the top split matched to the strip height, which can change when the buttons
        ' change how they display.
        Me.SplitContainerMain.SplitterDistance = Me.MainMenuToolStrip.Height
    End Sub
    Private Sub btnShowList_Click(sender As Object, e As EventArgs) Handles btnShowList.Click
        Me.SwitchSidePanel(True)
    End Sub
    ''' <summary>
    ''' Turns the side list on or off, saving the choice in settings; the toolbar check, the
    ''' show/hide buttons and the two split panels all follow from OnOff.
    ''' </summary>
    Private Sub SwitchSidePanel(ByVal OnOff As Boolean)
        My.Settings.RepTemplatesSidePanel = OnOff
        tsbtnSidePanel.Checked = OnOff
        btnShowList.Visible = Not OnOff
        ' e.g if the side list is not visible, the button to show it 
        btnHideList.Visible = OnOff
        SplitContainerInner.Panel1Collapsed = Not OnOff
        SplitContainer1.Panel1Collapsed = OnOff
    End Sub
    Private Sub tsbtnSidePanel_Click(sender As Object, e As EventArgs) Handles tsbtnSidePanel.Click
        Me.SwitchSidePanel(Not Me.tsbtnSidePanel.Checked)
    End Sub
    Private Sub btnHideList_Click(sender As Object, e As EventArgs) Handles btnHideList.Click
        Me.SwitchSidePanel(False)
    End Sub

    Private Sub DataGridView1_MouseEnter(sender As Object, e As EventArgs) Handles DataGridView1.MouseEnter
        ' While the application is in edit mode the grid does not take focus when the mouse enters
        ' it.
        If AppInEditMode Then Exit Sub

        Me.DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Scales only the column header font here; Invalidate makes CellFormatting repaint the cells
    ''' at the new zoom.
    ''' </summary>
    Friend Sub SetZoomFactorTo(ByVal ZoomFactor As Double)
        Dim F As New Font(Me.DataGridView1.ColumnHeadersDefaultCellStyle.Font.FontFamily,
                          CSng(Me.DefFontSize * ZoomFactor),
                          Me.DataGridView1.ColumnHeadersDefaultCellStyle.Font.Style)
        Me.DataGridView1.ColumnHeadersDefaultCellStyle.Font = F
        Me.DataGridView1.Invalidate()
    End Sub
    Private Sub ZoomSlider_ZoomFactorChanged(ByRef sender As Object, ByRef e As BizControls.ZoomSliderToolStripControlHost.ZoomEventArgs) _
    Handles ZoomSlider.ZoomFactorChanged
        Me.ZoomFactor = e.ZoomFactor
    End Sub
    ''' <summary>
    ''' A width change that equals the stored width times the zoom comes from zooming and is
    ''' ignored; otherwise the user resized the column and the zoom-1 width is recalculated.
    ''' Example: stored 100, zoom 1.5, width 150 is ignored; a drag to 180 stores 120.
    ''' </summary>
    Private Sub DataGridView1_ColumnWidthChanged(sender As Object, e As DataGridViewColumnEventArgs) Handles DataGridView1.ColumnWidthChanged
        If Not e.Column Is Nothing Then
            Dim cLI As ColInfoTag = TryCast(e.Column.Tag, ColInfoTag)
            If Not cLI Is Nothing Then
                If Not e.Column.Width = CInt(cLI.ColWidth * Me.ZoomFactor) Then
                    cLI.ColWidth = e.Column.Width / Me.ZoomFactor
                Else
                    ' this caused a size change as a result of the Zoom Factor change 

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Sets zoom back to 1, restores every column's recorded width and gives every row the default
    ''' height.
    ''' </summary>
    Public Sub ResetColAndRowSizes()
        Me.ZoomFactor = 1

        For Each c As DataGridViewColumn In Me.DataGridView1.Columns
            Dim cLI As ColInfoTag = DirectCast(c.Tag, ColInfoTag)
            If cLI IsNot Nothing Then
                c.Width = cLI.ColWidth
            End If
        Next

        For Each r As DataGridViewRow In Me.DataGridView1.Rows
            r.Height = Me.DefRowHeight
        Next

    End Sub

    ' [Form Menu functions]
    '****************************************************************************************
    Public Property ZoomFactor As Double
        Get
            Return Me.b_ZoomFactor
        End Get
        Set(ByVal value As Double)

            ' Changing only a different value, and setting the main slider only when it differs,
            ' stops the slider's change event from calling back into this property again.
            If Not value = Me.b_ZoomFactor Then
                Me.b_ZoomFactor = value
                If MainWindow.ZoomSlider.ZoomFactor <> value Then
                    MainWindow.ZoomSlider.ZoomFactor = value
                End If
                Me.SetZoomFactorTo(value)
            End If
        End Set
    End Property
    ''' <summary>
    ''' Backing field of ZoomFactor; starts at 1 (no zoom).
    ''' </summary>
    Dim b_ZoomFactor As Double = 1
    '****************************************************************************************
    ' [Form Menu functions]

End Class
