''' <summary>
''' Embeds itself as a borderless child form that fills the editor's inner left panel, then lists
''' report templates from the shared templates table through a binding source sorted by ID. Each row
''' shows a coloured bullet picked by the style code, plus two-line ID and description text.
''' Clicking a row, or pressing an arrow or Enter key, passes the selected ID to the editor's
''' OpenTemplate, and Delete calls its DelTemplate. When first shown, it restores the last-used ID
''' from settings and moves the binding position to it, and the CurrentChanged handler turns that
''' position into a grid selection.
''' </summary>
Public Class RepTemplatesSelector
    ''' <summary>
    ''' Set from the saved setting when the form is shown, and updated on each cell click.
    ''' </summary>
    Private SelTemplateID As String
    Public WithEvents Binding1 As New BindingSource
    Dim Img As Image = My.Resources.template_standard_32
    Friend IconUnspecified As New BizBullet
    Friend IconAnglo As New BizBullet
    Friend IconTree As New BizBullet

    Private Sub RepTemplatesSelector_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' All three bullets share the same size and rounding, so only their colours below tell the
        ' styles apart.
        For Each bul As BizBullet In {IconUnspecified, IconAnglo, IconTree}
            With bul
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

        With IconAnglo
            .BackColor = Color.LightBlue
            .BorderColor = .BackColor
            .Refresh()
        End With

        With IconTree
            .BackColor = Color.PaleGreen
            .BorderColor = .BackColor
            .Refresh()
        End With

        ' Embed Window
        Me.TopLevel = False
        ' TopLevel was cleared first because Windows Forms refuses to add a top-level form to
        ' another control's Controls collection.
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.Width = RepTemplatesEditor.SplitContainerInner.Panel1.Width
        Me.Height = RepTemplatesEditor.SplitContainerInner.Panel1.Height
        Me.Dock = DockStyle.Fill
        Me.Text = ""
        Me.ControlBox = False
        ' Clearing the panel removes whatever view was embedded there before, so this selector is
        ' its only content.
        RepTemplatesEditor.SplitContainerInner.Panel1.Controls.Clear()
        RepTemplatesEditor.SplitContainerInner.Panel1.Controls.Add(Me)
        PrepareGrid()

    End Sub

    Private Sub RepTemplatesSelector_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        SelTemplateID = My.Settings.RepLinesRecentID
        ' Find returns -1 when the saved ID is not in the table, and then no row is highlighted
        ' rather than the first one.
        Dim ii As Int32 = Binding1.Find("RepTemplateID", SelTemplateID)
        If ii > -1 Then
            Binding1.Position = ii
        Else
            DataGridView1.ClearSelection()
        End If
    End Sub

#Region " PrepareGrid "
    Private Sub PrepareGrid()
        'Binds base data to source
        Binding1.DataSource = ServiceMasterData.dtRepTemplates
        ' Positions in the binding source follow this sort, and the bound grid shows rows in the
        ' same order, which the CurrentChanged handler relies on.
        Binding1.Sort = "RepTemplateID ASC"
        With DataGridView1
            .ColumnHeadersVisible = False
            .AutoGenerateColumns = False
            ' Room for two text lines (ID and description) plus 6 pixels; for example, a font
            ' height of 13 gives 32.
            .RowTemplate.Height = (.Font.Height * 2) + 6
        End With

        RepTempID.DataPropertyName = ServiceMasterData.dtRepTemplates.RepTemplateIDColumn.ColumnName
        RepTempDescr.DataPropertyName = ServiceMasterData.dtRepTemplates.DescriptionColumn.ColumnName
        RepTempStyle.DataPropertyName = ServiceMasterData.dtRepTemplates.RepStyleColumn.ColumnName
        DataGridView1.DataSource = Binding1

    End Sub
#End Region

    Public Sub RefreshData()
        DataGridView1.Refresh()
    End Sub

    Private Sub DataGridView1_CellFormatting(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        Dim Row As DataGridViewRow = DataGridView1.Rows(e.RowIndex)
        ' The icon and display-text columns are filled at format time from the bound style, ID and
        ' description cells of the same row.
        Select Case e.ColumnIndex
            Case RepTempIcon.Index
                ' Convert.ToString turns a null or DBNull style into an empty string, so it falls
                ' to the unspecified icon.
                Select Case Convert.ToString(Row.Cells(RepTempStyle.Name).Value)
                    Case "A"
                        e.Value = IconAnglo.Image
                    Case "T"
                        e.Value = IconTree.Image
                    Case Else
                        ' NULL
                        e.Value = IconUnspecified.Image
                End Select
            Case RepTempDisplayText.Index
                ' Both ID and description must be present; otherwise the cell keeps its
                ' unformatted value.
                If Row.Cells(RepTempID.Name).Value Is Nothing = False And Row.Cells(RepTempDescr.Name).Value Is Nothing = False Then
                    Dim TempId As String = Row.Cells(RepTempID.Name).Value.ToString
                    Dim TempDescr As String = Row.Cells(RepTempDescr.Name).Value.ToString
                    Dim DescrLen As Int32 = Len(TempDescr)
                    Dim DisplayText As String = TempId & vbNewLine & TempDescr
                    e.Value = DisplayText
                    Row.Cells(RepTempDisplayText.Name).ToolTipText = DisplayText
                End If
        End Select
    End Sub

    Private Sub DataGridView1_CellMouseEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseEnter
        ' Header cells report an index of -1, so hovering over them changes nothing.
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Color.GhostWhite
    End Sub

    Private Sub RepViewerSelector_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub DataGridView1_CellMouseLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellMouseLeave
        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then Exit Sub
        ' Setting the colour to Nothing lets the row fall back to the grid's default style.
        DataGridView1.Rows(e.RowIndex).DefaultCellStyle.BackColor = Nothing
    End Sub

    Private Sub DataGridView1_MouseEnter(sender As Object, e As EventArgs) Handles DataGridView1.MouseEnter
        ' Taking focus on hover lets the KeyUp handler receive keys without a click first.
        DataGridView1.Focus()
    End Sub

    Private Sub tsbtnHideSidePanels_Click(sender As Object, e As EventArgs)
        My.Settings.MainToolStripViewSidebar = Not My.Settings.MainToolStripViewSidebar
    End Sub

    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
        Select Case e.KeyCode
            Case Keys.Delete
                RepTemplatesEditor.DelTemplate()
            Case Keys.Down, Keys.Up, Keys.Enter, Keys.Return
                ' Because this runs on KeyUp, the grid has already moved the selection, so
                ' SelectedRows(0) is the newly reached row.
                If DataGridView1.SelectedRows.Count > 0 Then
                    RepTemplatesEditor.OpenTemplate(DataGridView1.SelectedRows(0).Cells(RepTempID.Name).Value.ToString)
                End If
            Case Keys.U
        End Select
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex > -1 Then
            SelTemplateID = DataGridView1.Item(RepTempID.Name, e.RowIndex).Value.ToString
            RepTemplatesEditor.OpenTemplate(SelTemplateID)
        End If
    End Sub

    Private Sub Binding1_CurrentChanged(sender As Object, e As EventArgs) Handles Binding1.CurrentChanged
        Dim inx As Int32 = Binding1.Position
        With DataGridView1
            ' The bounds check skips the -1 position of an empty list and any index the grid does
            ' not yet have.
            If inx > -1 And inx < .Rows.Count Then .Rows(inx).Selected = True
        End With

    End Sub
End Class
