''' <summary>
''' Grid of logged issues. Each format line in ListBoxMessages is read as
''' "ID|ModuleID|Level|Format", and TextBoxModuleNames holds one module name per line, where the
''' line index is the module ID.
''' </summary>
Public Class IntegrityControl

    ''' <summary>
    ''' Indexed by the module ID stored in ModuleCol. Entry 0 is the fallback for unknown IDs.
    ''' </summary>
    Private ModuleNames() As String   'Saves the module names list as a string arrray

    Public Sub New()

        InitializeComponent()
        ' Must run after InitializeComponent, which creates TextBoxModuleNames.
        ModuleNames = TextBoxModuleNames.Lines
    End Sub

    Private Sub IntegrityControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Sdjusts the spliter bar based on te small toolbar height
        SplitContainer1.SplitterDistance = ToolStripIntegrity.Height - 2
    End Sub

    Public Sub ClearLog(ByVal ModuleName As String)

        'Clears log content for specific module
        Select Case ModuleName
            ' Only "xlSync" is handled. Any other name leaves the grid untouched.
            Case "xlSync"
                'Remove everything for this module
                Dim LastRowIndex As Integer = (dgvIntegrity.Rows.Count - 1)
                If LastRowIndex > -1 Then
                    ' Walks backwards so RemoveAt does not shift rows that are still to be
                    ' visited.
                    For RowIndex As Integer = LastRowIndex To 0 Step -1
                        ' Reads the raw byte ID, not the formatted name. Only rows with ID 3 go,
                        ' so the xlSync format lines must carry that ID for their rows to be
                        ' cleared.
                        If CByte(dgvIntegrity(ModuleCol.Name, RowIndex).Value) = 3 Then dgvIntegrity.Rows.RemoveAt(RowIndex)
                    Next
                End If

        End Select

    End Sub

    ''' <summary>
    ''' The first format line whose ID matches, ignoring case, supplies the module, level and
    ''' message. Later duplicates are ignored.
    ''' </summary>
    Public Sub LogIssue(ByVal IssueID As String, ByVal ParamArray TextArgs() As String)

        'Getting the ModuleID & Level based on the first format line BUT TO GET IT NEED TO RETRIEVE FORMAT LINE AGAIN

        Dim ModuleIDAsByte As Byte = 0
        Dim Level As String = ""
        ' With no matching line, the ID itself is shown, with module 0 and a grey icon.
        Dim ActualMessageText As String = IssueID
        For Each Item In ListBoxMessages.Items
            'Retrieving IssueID code, the ModuleID byte & the Level character
            Dim FormatLineElements() As String = CStr(Item).Split("|"c)
            If FormatLineElements(0).Trim.ToLower = IssueID.ToLower Then
                ' A non-numeric or out-of-range module field throws here.
                ModuleIDAsByte = CByte(FormatLineElements(1).Trim)
                Level = FormatLineElements(2).Trim
                ' A placeholder beyond the number of TextArgs throws a FormatException.
                ActualMessageText = String.Format(FormatLineElements(3).Trim, TextArgs)
                Exit For    'When found, exit for..next
            End If
        Next

        'Getting the image level (3 levels) based on the second format line
        Dim LevelImage As Image
        Select Case Level
            Case "V"    'Valid condition
                LevelImage = My.Resources.bulb_green_16
            Case "I"    'Informative note
                LevelImage = My.Resources.bulb_blue_16
            Case "W"    'Warning minor
                LevelImage = My.Resources.bulb_orange_16
            Case "E"    'Significant error  
                LevelImage = My.Resources.bulb_red_16
            Case Else
                'No image?
                LevelImage = My.Resources.bulb_lightgrey_16
        End Select

        'Valid module ID ?
        If ModuleIDAsByte > ModuleNames.GetUpperBound(0) Then ModuleIDAsByte = 0   'Just for correct display and avoir index out of range

        'Adding the item grid
        Dim RowIdx = dgvIntegrity.Rows.Add(IssueID, Level, LevelImage, ActualMessageText, ModuleIDAsByte)
        ' Cells do not wrap, so the tooltip carries the full text of long messages.
        dgvIntegrity.Rows(RowIdx).Cells(DescriptionCol.Name).ToolTipText = ActualMessageText

        'Enabling main window controls that are disabled when log is empty
        MainWindow.tsddbtnIntegrity.Visible = True
        ' These stay visible until UpdateFinished finds the grid empty.
        MainWindow.tsslblBarIntegrity.Visible = True
    End Sub

    Public Sub UpdateFinished()

        If dgvIntegrity.Rows.Count = 0 Then
            MainWindow.tsddbtnIntegrity.Visible = False
            MainWindow.tsslblBarIntegrity.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' ModuleCol keeps the byte ID, so sorting uses the ID while the name is only displayed.
    ''' LogIssue clamps the ID, so the index is in range.
    ''' </summary>
    Private Sub dgvIntegrity_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvIntegrity.CellFormatting
        'Seems sorting is triggered before format so won't use formatted value and the sort will be based on Module ID i.e. sort will use underlying integer.

        Select Case e.ColumnIndex
            Case ModuleCol.Index
                'Format module column
                e.Value = ModuleNames(CInt(e.Value))
            Case DescriptionCol.Index
                'Red color text when Issue Type = E(rror)
                If CStr(dgvIntegrity(IssueTypeCol.Name, e.RowIndex).Value) = "E" Then e.CellStyle.ForeColor = Color.Red
        End Select
    End Sub

    ''' <summary>
    ''' Clearing on every change keeps the grid without a visible selection.
    ''' </summary>
    Private Sub dgvIntegrity_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvIntegrity.SelectionChanged
        'Make sure selection remains empty. Currently it happens due to module name sort in initial version (i.e. need to be reviewed in future version)
        'Strangely MultiSelect = false doesn't fix this issue!

        dgvIntegrity.ClearSelection()
    End Sub

    ''' <summary>
    ''' Only collapses the panel. Logged rows are kept.
    ''' </summary>
    Private Sub tsbtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnClose.Click
        'Hide integrity log control
        MainWindow.InnerSplitContainer.Panel2Collapsed = True
    End Sub

End Class
