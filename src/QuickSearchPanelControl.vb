' Lists the saved report views from RepViewerCommon.dtFinRepViews in a grid and lets the user
' filter, search, open, close, delete and select them. Load builds the filter templates and type
' icons, PrepareGrid binds the grid through Binding1, and RefreshData sorts the grid, rebuilds the
' category list and reselects the form's current view. Both the category combo box and the search
' box work by rewriting Binding1.Filter, and Binding1's CurrentChanged tells RepViewerForm to
' switch views. EventLock mutes the hover, search and current-change handlers while binding or
' filtering is under way. Hovering a row stores HoverRowIx and HoverViewID and places ParamsPopUp
' beside the grid.
Imports BizControls


Public Class QuickSearchPanelControl

    Private Const Elipsis As String = "..."

    Private WithEvents Binding1 As New BindingSource

    ''' <summary>
    ''' Starts True so the handlers ignore events raised while the grid is being bound during load;
    ''' PrepareGrid and the end of ApplyFilter set it back to False.
    ''' </summary>
    Private EventLock As Boolean = True
    ''' <summary>
    ''' Text of the first category item as the designer set it. RefreshData puts it back as item 0
    ''' after clearing the list, and ApplyFilter treats index 0 as "all groups".
    ''' </summary>
    Private GroupTagAll As String
    ''' <summary>
    ''' Category chosen before RefreshData clears the combo box, so that the same choice can be
    ''' restored once the list is rebuilt.
    ''' </summary>
    Private SelGroup As String
    ''' <summary>
    ''' OpenButton's designer tooltip, holding two texts split by '|': part 0 is shown on closed
    ''' rows ("&gt;&gt;") and part 1 on open rows ("&lt;&lt;"). It must contain a '|', or
    ''' CellFormatting fails on the index.
    ''' </summary>
    Private OpenCloseTooltipTag As String
    Private DefBackColor As Color
    ''' <summary>
    ''' Back colour of the hovered row before the highlight was applied; CellMouseLeave puts it
    ''' back. Only one row's colour is held at a time.
    ''' </summary>
    Private CurBackColor As Color

    ''' <summary>
    ''' Set by CellMouseEnter and read by ShowParamsPopUp to position the popup and tell it which
    ''' view to show.
    ''' </summary>
    Public HoverViewID As String
    Public HoverRowIx As Integer


    ''' <summary>
    ''' Never placed on the form; CellFormatting only uses their Image to draw the type icon in the
    ''' RepViewIcon column.
    ''' </summary>
    Friend IconUnspecified As New BizBullet
    Friend IconSimple As New BizBullet
    Friend IconVSplit As New BizBullet
    Friend IconDashboard As New BizBullet
    Friend IconAccts As New BizBullet

    ''' <summary>
    ''' Composite format strings for the search box; {0} becomes the search text with its quotes
    ''' already doubled.
    ''' </summary>
    Friend Filter1 As String
    Friend Filter2 As String
    Friend Filter3 As String
    Friend SearchFilter As String

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        AddHandler TableLayoutPanel2.Paint, AddressOf TableLayoutPanel2_Paint
    End Sub

    Private Sub RepViewerSelector_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        With tsSearchBox.MyRenderer
            .CornerRounding = 0
        End With

        ' Matches the text anywhere in any of the six columns by using DataView LIKE with %
        ' wildcards on both sides.
        Filter1 = "(RepViewID like '%{0}%') Or " & _
                   "(RepViewName like '%{0}%') Or " & _
                   "(RepTempID like '%{0}%')  Or " & _
                   "(ScenID like '%{0}%') Or " & _
                   "(CCID like '%{0}%') Or " & _
                   "(RepViewSysGroupID like '%{0}%')"
        ' Adds a financial-year range test to Filter1. It is only chosen for numeric text, so {0}
        ' can stand unquoted there: "2015" keeps rows where ViewFromFinYr <= 2015 And ViewToFinYr
        ' >= 2015.
        Filter2 = "(RepViewID like '%{0}%') Or " & _
                   "(RepViewName like '%{0}%') Or " & _
                   "(RepTempID like '%{0}%') Or " & _
                   "((ViewFromFinYr <= {0}) And (ViewToFinYr >= {0})) Or " & _
                   "(ScenID like '%{0}%') Or " & _
                   "(CCID like '%{0}%') Or " & _
                   "(RepViewSysGroupID like '%{0}%')"

        ' Paint icons with current colour theme
        For Each II As BizBullet In New BizBullet() {IconUnspecified, IconSimple, IconVSplit, IconDashboard, IconAccts}
            ' All five bullets get the same size, so every icon cell in the grid lines up.
            With II
                .Width = 10
                .Height = 28
                .CornerRounding = 1
            End With
        Next

        With IconUnspecified
            .BackColor = Color.White
            .BorderColor = Color.Gray
            .Refresh()
        End With

        With IconSimple
            ' Each type icon copies the colour of the matching view-type button on the parameters
            ' panel, so the colours in the list agree with that toolbar.
            .BackColor = RepViewerForm.ParamsPanelCtrl.tsbtnSimple.BackColor
            .BorderColor = .BackColor
            .Refresh()
        End With

        With IconVSplit
            .BackColor = RepViewerForm.ParamsPanelCtrl.tsbtnCompare.BackColor
            .BorderColor = .BackColor
            .Refresh()
        End With

        With IconDashboard
            .BackColor = RepViewerForm.ParamsPanelCtrl.tsbtnDashboard.BackColor
            .BorderColor = .BackColor
            .Refresh()
        End With

        With IconAccts
            .BackColor = RepViewerForm.ParamsPanelCtrl.tsbtnAcctBal.BackColor
            .BorderColor = .BackColor
            .Refresh()
        End With

        ' Read once here, because CellFormatting later writes a single part of it into each cell's
        ' tooltip.
        OpenCloseTooltipTag = OpenButton.ToolTipText

        DefBackColor = Color.White
        DataGridView1.GridColor = Color.GhostWhite
        DataGridView1.BackgroundColor = DefBackColor
        DataGridView1.RowTemplate.DefaultCellStyle.BackColor = DefBackColor
        DataGridView1.DefaultCellStyle.BackColor = DefBackColor

        ' Captured before RefreshData clears the designer's items. Setting SelectedIndex raises
        ' SelectedIndexChanged, which runs ApplyFilter before PrepareGrid has bound the grid.
        GroupTagAll = tscbCategory.Items(0).ToString
        tscbCategory.SelectedIndex = 0

        PrepareGrid()
        RefreshData()


    End Sub

    ''' <summary>
    ''' Turns this form into a borderless child control that fills the left split panel, and removes
    ''' whatever that panel held before. TopLevel must be False before a form can be added to a
    ''' control collection.
    ''' </summary>
    Private Sub DockMe()
        Dim OwnerPanel As Panel = RepViewerForm.SplitContainerLeft.Panel1
        Me.TopLevel() = False
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.Width = OwnerPanel.Width
        Me.Height = OwnerPanel.Height
        Me.Dock = DockStyle.Fill
        Me.Text() = ""
        Me.ControlBox = False
        OwnerPanel.Controls.Clear()
        OwnerPanel.Controls.Add(Me)
    End Sub

    ''' <summary>
    ''' Draws a thin frame around the panel that hosts the grid.
    ''' </summary>
    Private Sub TableLayoutPanel2_Paint(sender As Object, e As PaintEventArgs)
        Dim P As Control = CType(sender, Control)
        ' Width - 1 and Height - 1 keep the right and bottom edges inside the client area, so they
        ' are drawn rather than clipped.
        e.Graphics.DrawRectangle(Pens.Gainsboro, 0, 0, P.Width - 1, P.Height - 1)
    End Sub



#Region "Grid Handlers"

    Private Sub PrepareGrid()

        ' The grid is bound through Binding1 rather than to the table, so that ApplyFilter, the
        ' search box and CurrentChanged all act on one shared view.
        Binding1.DataSource = RepViewerCommon.dtFinRepViews
        With DataGridView1

            .ColumnHeadersVisible = False
            ' Only the designer's columns appear; the DataPropertyName lines below bind them to
            ' table columns.
            .AutoGenerateColumns = False
            .DataSource = Binding1

            ' Leaves room for the two text lines that CellFormatting builds, ID and name, plus
            ' padding. For example, a font height of 15 gives rows 36 pixels high.
            .RowTemplate.Height = .Font.Height * 2 + 6

            .ClearSelection()

        End With

        ' Column names come from the typed table rather than literals, so the bindings follow the
        ' dataset schema.
        RepViewAutoID.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewAutoIDColumn.ColumnName
        RepViewID.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewIDColumn.ColumnName
        RepViewName.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewNameColumn.ColumnName
        RepViewUserGroupID.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewUserGroupIDColumn.ColumnName
        RepViewType.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewTypeColumn.ColumnName
        RepViewSaved.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewSavedColumn.ColumnName
        RepViewOpen.DataPropertyName = RepViewerCommon.dtFinRepViews.RepViewOpenColumn.ColumnName
        DataGridView1.DataSource = Nothing : DataGridView1.DataSource = Binding1 ' Mono's grid keeps the columns it found when DataSource was set
        EventLock = False
    End Sub

    ''' <summary>
    ''' Does nothing until Load has set GroupTagAll, or while the form is being disposed. The grid
    ''' is sorted and reselected before the category list is rebuilt.
    ''' </summary>
    Sub RefreshData()
        If (DataGridView1 Is Nothing) OrElse (tscbCategory Is Nothing) Then Exit Sub
        If ((GroupTagAll Is Nothing)) Then Exit Sub
        If Me.Disposing Then Exit Sub

        With DataGridView1
            .Sort(RepViewID, System.ComponentModel.ListSortDirection.Ascending)
            .Refresh()
            .ClearSelection()
            SelectView(RepViewerForm.Params.RepViewID)
        End With

        With tscbCategory
            If Not (.SelectedItem Is Nothing) Then
                SelGroup = .SelectedItem.ToString()
            Else
                SelGroup = "[None]"
            End If


            ' Rebuilds the category list from the distinct non-blank RepViewUserGroupID values.
            ' Selecting an item afterwards raises SelectedIndexChanged, so the filter is applied
            ' again.
            .Items.Clear()
            .Items.Add(GroupTagAll)
            For Each dr As MainStorageDataSet.FinRepViewsRow In RepViewerCommon.dtFinRepViews.Rows
                If Not dr.IsRepViewUserGroupIDNull() Then
                    ' Values are trimmed, so " Sales" and "Sales" become one entry. Contains
                    ' compares strings exactly, so "Sales" and "sales" remain two entries.
                    Dim S1 As String = Trim(dr.RepViewUserGroupID.ToString)
                    If Not S1 = "" Then
                        If Not .Items.Contains(S1) Then
                            .Items.Add(S1)
                        End If
                    End If
                End If
            Next
            ' When the remembered group no longer exists, for example after its last view was
            ' deleted, the list falls back to the "all" item.
            If .Items.Contains(SelGroup) Then
                .SelectedItem = SelGroup
            Else
                .SelectedIndex = 0
            End If
        End With
    End Sub

    Private Sub ComboBoxGroups_SelectedIndexChanged(ByVal sender As Object, _
                                                    ByVal e As EventArgs) Handles tscbCategory.SelectedIndexChanged
        ApplyFilter()
        SelectView(RepViewerForm.Params.RepViewID)


    End Sub


    ''' <summary>
    ''' Index 0 ("all") or -1 shows only saved views; any other item shows the saved views of that
    ''' group. A quote in a group name is doubled to fit the expression: Q'1 becomes 'Q''1'. Any
    ''' search filter is replaced.
    ''' </summary>
    Private Sub ApplyFilter()
        EventLock = True
        If (tscbCategory.SelectedIndex < 1) Then
            Binding1.Filter = String.Format("RepViewSaved = {0}", 1)
        Else
            Binding1.Filter = String.Format("(RepViewUserGroupID = '{0}') And " & _
                                            "(RepViewSaved = {1})",
                                            Replace(CStr(tscbCategory.SelectedItem), "'", "''"), 1)
        End If
        EventLock = False
    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, _
                                             ByVal e As DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Dim DataRow As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        Dim ColIx As Integer = e.ColumnIndex
        Dim FontColor As Color = e.CellStyle.ForeColor

        If ColIx = RepViewIcon.Index Then
            ' Maps RepViewType to an icon. Type 2 gets an empty value, so no icon is drawn, and
            ' unknown codes get the white unspecified bullet.
            Select Case CInt(DataRow.Cells(RepViewType.Name).Value)
                Case 0
                    e.Value = IconSimple.Image
                Case 1
                    e.Value = IconVSplit.Image
                Case 2
                    e.Value = ""
                Case 3
                    e.Value = IconDashboard.Image
                Case 4
                    e.Value = IconAccts.Image
                Case Else
                    e.Value = IconUnspecified.Image
            End Select
        ElseIf ColIx = RepViewDisplayText.Index Then
            If (Not DataRow.Cells(RepViewID.Name).Value Is Nothing) _
            And (Not DataRow.Cells(RepViewName.Name).Value Is Nothing) Then
                Dim RepID As String = DataRow.Cells(RepViewID.Name).Value.ToString
                Dim RepName As String = DataRow.Cells(RepViewName.Name).Value.ToString
                Dim Length As Integer = Len(RepName)
                ' ID and name on two lines, for example "R01" CR LF "Sales". The same text becomes
                ' the cell tooltip, so a name cut off in the cell can still be read in full.
                Dim S3 As String = RepID & ControlChars.Cr & ControlChars.Lf & RepName
                e.Value = S3

                DataRow.Cells(RepViewDisplayText.Name).ToolTipText = S3

                ' Saved and open views are bold, and saved but closed views are regular. Unsaved
                ' views only appear while a search filter is active, because search filters have
                ' no RepViewSaved test; they are greyed on an OldLace row.
                If CBool(DataRow.Cells(RepViewSaved.Name).Value) Then
                    If CBool(DataRow.Cells(RepViewOpen.Name).Value) Then
                        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Bold)
                        e.CellStyle.ForeColor = FontColor
                    Else
                        e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Regular)
                        e.CellStyle.ForeColor = FontColor
                    End If
                Else
                    e.CellStyle.Font = New Font(e.CellStyle.Font, FontStyle.Regular)
                    e.CellStyle.ForeColor = Color.LightGray
                    ' Set on the row's own style, so the whole row keeps this colour until
                    ' something else changes it.
                    Me.DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.OldLace
                End If
            End If

        ElseIf ColIx = OpenButton.Index Then
            ' An open view shows "<<" (the close action) with tooltip part 1; a closed view shows
            ' ">>" with part 0.
            If CBool(DataRow.Cells(RepViewOpen.Name).Value) Then
                e.Value = "<<"
                DataRow.Cells(OpenButton.Index).ToolTipText = _
                    OpenCloseTooltipTag.Split("|"c)(1)
            Else
                e.Value = ">>"
                DataRow.Cells(OpenButton.Index).ToolTipText = _
                    OpenCloseTooltipTag.Split("|"c)(0)
            End If
        End If

    End Sub

    Private Sub DataGridView1_CellMouseEnter(ByVal sender As Object, _
                              ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        Dim BackColor As Color = Color.WhiteSmoke

        ' Header cells report a negative index and are skipped, as are all hovers while EventLock
        ' is set.
        If (e.RowIndex < 0) Or _
        (e.ColumnIndex < 0) Or _
        EventLock Then Exit Sub

        ' Saved first so that CellMouseLeave can restore the row's own colour, such as OldLace for
        ' an unsaved view, rather than the default.
        CurBackColor = DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor
        DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = BackColor

        HoverRowIx = e.RowIndex
        HoverViewID = CStr(DataGridView1(RepViewID.Name, e.RowIndex).Value)
        ShowParamsPopUp()
        ' Takes focus back after the popup is shown, so the grid's KeyDown shortcuts keep working.
        DataGridView1.Focus()
    End Sub

    Private Sub RepViewerSelector_FormClosed(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_CellMouseLeave(ByVal sender As Object, _
                                             ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        If (e.RowIndex < 0) Or _
        (e.ColumnIndex < 0) Then Exit Sub
        DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = CurBackColor
        ParamsPopUp.Hide()
    End Sub

    ''' <summary>
    ''' Opens the selected closed views until the number of tabs reaches RepViewerMaxTabs.
    ''' Already-open views do not count. For example, with a limit of 8 and 6 tabs open, three
    ''' closed selections open two of them, then the message is shown and the loop stops.
    ''' </summary>
    Public Sub OpenSelectedViews()
        Dim CanOpenCount As Integer
        Dim SelViewID As String

        If DataGridView1.SelectedRows.Count > 0 Then
            CanOpenCount = RepViewerForm.Tabs.Count
            For Each DGVR As DataGridViewRow In DataGridView1.SelectedRows
                SelViewID = DGVR.Cells(RepViewID.Name).Value.ToString
                Dim finRepView As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(SelViewID)
                If (Not finRepView Is Nothing) Then
                    If Not finRepView.RepViewOpen Then
                        If CanOpenCount >= My.Settings.RepViewerMaxTabs Then
                            Dim S1 As String = String.Format(My.Resources.RepViewerMsgMaxTabs, _
                                                             My.Settings.RepViewerMaxTabs)
                            MsgBox(S1, MsgBoxStyle.Information, My.Application.Info.Title)
                            Exit For
                        Else
                            CanOpenCount = CanOpenCount + 1
                            finRepView.RepViewOpen = True
                        End If
                    End If
                End If
            Next
            ' Saves and builds the pages even when no row changed. CreatePages is given the view
            ' in the current row, which is not always one of the selected rows.
            RepViewerCommon.SaveViews(False)
            SelViewID = DataGridView1.CurrentRow.Cells(RepViewID.Name).Value.ToString()
            RepViewerForm.CreatePages(SelViewID)
        End If
        ' The open flags have changed, so the filter is applied again and the form's active view
        ' is reselected.
        ApplyFilter()
        SelectView(RepViewerForm.Params.RepViewID)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As Object, _
                                                ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
        With e
            ' Only clicks on the OpenButton column act, and they toggle the row's open state.
            If .ColumnIndex = OpenButton.Index Then
                If CBool(DataGridView1(RepViewOpen.Index, .RowIndex).Value) Then
                    Me.OpenOrCloseView(.RowIndex, False)
                Else
                    Me.OpenOrCloseView(.RowIndex, True)
                End If
            End If
        End With
    End Sub

    ''' <summary>
    ''' Row indexes outside the grid are ignored. The new open flag is saved before the pages are
    ''' rebuilt; opening focuses ViewID, while closing passes no ID.
    ''' </summary>
    Public Sub OpenOrCloseView(ByVal RowIx As Integer, ByVal OnOff As Boolean)
        If (RowIx > -1) And (RowIx < DataGridView1.Rows.Count) Then
            Dim DGVR As DataGridViewRow = DataGridView1.Rows(RowIx)
            Dim ViewID As String = DGVR.Cells(RepViewID.Name).Value.ToString
            Dim finRepView As MainStorageDataSet.FinRepViewsRow = RepViewerCommon.GetFinRepViewRow(ViewID)
            If Not finRepView Is Nothing Then
                If OnOff Then
                    finRepView.RepViewOpen = True
                    RepViewerCommon.SaveViews(False)

                    RepViewerForm.CreatePages(ViewID)
                Else
                    finRepView.RepViewOpen = False
                    RepViewerCommon.SaveViews(False)
                    RepViewerForm.ClosePages()
                End If
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, _
                                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        OpenSelectedViews()
    End Sub

    ''' <summary>
    ''' After confirmation, each selected view loses its saved flag. A view that is open is also
    ''' closed but stays in the table, and a closed view is deleted from the table. Both then fall
    ''' outside the saved-only category filter.
    ''' </summary>
    Public Sub DeleteSelectedViews()
        Dim MR As MsgBoxResult = _
            MsgBox(My.Resources.SavedViewsMsgDelete, _
                   MsgBoxStyle.Exclamation Or MsgBoxStyle.OkCancel, _
                   My.Application.Info.Title)
        If MR <> MsgBoxResult.Ok Then Exit Sub

        If DataGridView1.SelectedRows.Count > 0 Then
            For Each DGVR As DataGridViewRow In DataGridView1.SelectedRows
                Dim FinRepView As MainStorageDataSet.FinRepViewsRow
                FinRepView = RepViewerCommon.GetFinRepViewRow(DGVR.Cells(RepViewID.Name).Value.ToString)
                If Not FinRepView Is Nothing Then
                    FinRepView.RepViewSaved = False
                    If FinRepView.RepViewOpen = True Then
                        FinRepView.RepViewOpen = False
                    Else
                        FinRepView.Delete()
                    End If
                End If
            Next
            RepViewerCommon.SaveViews(False)
            RepViewerForm.ClosePages()
        End If
    End Sub

    Public Sub SelectAllViews()
        DataGridView1.SelectAll()
    End Sub


    ''' <summary>
    ''' Ctrl+A selects all rows, Delete asks to delete the selection, and Enter opens it.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Select Case e.KeyCode
            Case Keys.A
                If e.Control Then
                    DataGridView1.SelectAll()
                End If
            Case Keys.Delete
                DeleteSelectedViews()
            Case Keys.Enter
                OpenSelectedViews()
            Case Keys.U
        End Select
    End Sub

    ''' <summary>
    ''' Selects each visible row whose ID matches ViewID and makes its text cell current. An empty
    ''' ViewID reselects the current row instead, e.g. "" with current "R02" keeps R02. If nothing
    ''' matches, for example because the view is filtered out, the first row is selected.
    ''' </summary>
    Public Sub SelectView(ByVal ViewID As String)
        If DataGridView1.Rows.Count = 0 Then Exit Sub

        Dim CurID As String

        If DataGridView1.CurrentCell Is Nothing Then
            CurID = ""
        Else
            CurID = DataGridView1.CurrentRow.Cells(RepViewID.Name).Value.ToString()
        End If

        ' The selection is only cleared when the target differs from the current row, so asking
        ' for the current view keeps an existing multi-selection.
        If CurID <> ViewID Then
            DataGridView1.ClearSelection()
        End If

        For Each DGVR As DataGridViewRow In DataGridView1.Rows
            ' Hidden rows are skipped because a cell in an invisible row cannot become the current
            ' cell.
            If DGVR.Visible Then
                Dim CurrentID As String = DGVR.Cells(RepViewID.Name).Value.ToString()
                If (CurrentID = ViewID) Or _
                    ((ViewID = "") AndAlso (CurrentID = CurID)) Then
                    DGVR.Selected = True
                    DataGridView1.CurrentCell = DGVR.Cells(RepViewDisplayText.Name)
                End If
            End If
        Next

        If DataGridView1.SelectedRows.Count = 0 Then
            DataGridView1.Rows(0).Selected = True
            DataGridView1.CurrentCell = DataGridView1(RepViewDisplayText.Name, 0)
        End If
    End Sub


#End Region

    Private Sub RepViewerSelector_FormClosing(ByVal sender As Object, _
                                              ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

#Region "RepViewerControl Stuff"

    ''' <summary>
    ''' Acts only once the lock is off and Start is checked. An open view with a docked tab becomes
    ''' the active docker, and ChangeCurrentView runs for open and closed views alike.
    ''' </summary>
    Private Sub Binding1_CurrentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Binding1.CurrentChanged

        If EventLock Then Exit Sub
        With RepViewerForm
            If .tsbtnStart.Checked Then

                Dim Row As DataRowView = TryCast(Binding1.Current, DataRowView)
                If Row Is Nothing Then Exit Sub

                Dim ViewID As String = CStr(Row(RepViewerCommon.dtFinRepViews.RepViewIDColumn.ColumnName))
                Dim ViewOpen As Boolean = CBool(Row(RepViewerCommon.dtFinRepViews.RepViewOpenColumn.ColumnName))

                If ViewOpen Then
                    ' A negative index from GetTabDockID means the view has no docked tab.
                    If .GetTabDockID(ViewID) > -1 Then
                        If (.RVD(.GetTabDockID(ViewID)) IsNot Nothing) Then
                            Dim Docker As RepViewDocker = .RVD(.GetTabDockID(ViewID))
                            .ActiveViewDocker = .RVD(.GetTabDockID(ViewID))
                        End If
                    End If
                End If


                .ChangeCurrentView()

            End If
        End With


    End Sub
#End Region


    Private Sub DataGridView1_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged

        If RepViewerForm.ParamsPanelCtrl Is Nothing Then Exit Sub

        ' Parameters can only be edited when exactly one row is selected. With Start checked, zero
        ' or several selected rows show the multiple-views control instead.
        If DataGridView1.SelectedRows.Count = 1 Then
            RepViewerForm.ParamsPanelCtrl.Enabled = True
            If RepViewerForm.tsbtnStart.Checked Then _
            RepViewerForm.MultipleViewsControl.IsVisible = False
        Else
            RepViewerForm.ParamsPanelCtrl.Enabled = False
            If RepViewerForm.tsbtnStart.Checked Then _
            RepViewerForm.MultipleViewsControl.IsVisible = True
        End If

    End Sub


    Private Sub RepViewerSelector_SizeChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged


    End Sub



    Private Sub DataGridView1_ClientSizeChanged(sender As System.Object,
                                                e As System.EventArgs) Handles DataGridView1.ClientSizeChanged


    End Sub


    Private Sub tsSearchBox_SearchTextChanged(ByRef sender As Object, ByRef e As SearchBoxToolStrip.SearchEventArgs) Handles tsSearchBox.SearchTextChanged
        If EventLock Then Exit Sub
        Dim StateColor As Color = System.Drawing.Color.PapayaWhip
        ' Colours the box PapayaWhip while the renderer's StateSel flag is set, and white
        ' otherwise.
        If tsSearchBox.MyRenderer.StateSel Then
            tsSearchBox.SearchBox.BackColor = StateColor
            tsSearchBox.MyRenderer.BackColorSearchBox = StateColor
        Else
            tsSearchBox.SearchBox.BackColor = Color.White
            tsSearchBox.MyRenderer.BackColorSearchBox = Color.White
        End If

        If e.CancelSearch Then
            ' A cancelled search removes every filter, including the saved-only and category
            ' filters that ApplyFilter set.
            Binding1.RemoveFilter()
        Else
            Dim SearchText As String = Replace(e.Text, "'", "''")
            ' Only numbers from 2000 to 2998 use the year-aware Filter2: "2015" uses it, while
            ' "20" or "3000" use Filter1.
            If (IsNumeric(e.Text)) AndAlso _
               (Val(e.Text) > 1999) AndAlso _
               (Val(e.Text) < 2999) Then
                Binding1.Filter = String.Format(Filter2, SearchText)
            Else
                Binding1.Filter = String.Format(Filter1, SearchText)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Places the popup 15 pixels right of the grid, level with the bottom of the hovered row.
    ''' Where it would run past the primary screen, it is moved left or up, leaving 10 pixels at the
    ''' right and 50 at the bottom. For example, with a screen 1920 wide, X 1700 and a popup 300
    ''' wide, X becomes 1610.
    ''' </summary>
    Private Sub ShowParamsPopUp()
        Dim ScreenSize As Rectangle = Screen.PrimaryScreen.Bounds
        Dim CellRect As Point = Me.PointToScreen(New Point(Me.DataGridView1.Bounds.Right,
                                                      Me.DataGridView1.Bounds.Top))
        Dim GridRect As Point = Me.PointToScreen(New Point(0,
                                                       (Me.DataGridView1.GetCellDisplayRectangle(1, Me.HoverRowIx, True).Bottom)))
        Dim Pos As Point = New Point(CellRect.X + 15, GridRect.Y)
        Dim Adjust As Point = New Point(Math.Max(Pos.X + (ParamsPopUp.Width) - (ScreenSize.Width) + 10, 0),
                                                      Math.Max(Pos.Y + (ParamsPopUp.Height) - (ScreenSize.Height) + 50, 0)
                                                      )
        Try
            With ParamsPopUp
                ' Show only runs when the popup is hidden, so HoverViewID is passed on each new
                ' hover; since CellMouseLeave hides the popup, each row entered shows it again.
                If Not .Visible Then .Show(Me, Me.HoverViewID)
                .Location = New Point(Pos.X - Adjust.X, Pos.Y - Adjust.Y)
            End With
        Catch ex As Exception
        End Try
    End Sub

End Class
