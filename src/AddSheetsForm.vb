''' <summary>
''' Lets the user pick Excel workbooks, lists each one as a top-level tree node with its worksheets
''' as child nodes, and adds the checked sheets as new rows in ServiceMasterData.dtLiveScanModels
''' when OK is pressed. Load must run first, because it stores the counter label's format text, sets
''' the starting folder and prepares the dialog and timer. Sheets that already have a row start
''' checked and grey. SetCheckBoxes runs on each user click and again from the timer, and it keeps
''' grey sheets and their workbook checked. A workbook node holds its folder in Tag and its file
''' name in Name, and the OK, view and location handlers rebuild paths from these. Adding rows sets
''' ScanNeeded, which raises ServiceGlobalVariables.ExecRqTrScanAll when the form closes.
''' </summary>
Public Class AddSheetsForm

    ''' <summary>
    ''' Gray is also the marker for sheets that already have a row: SetCheckBoxes compares ForeColor
    ''' with this value, so colouring nodes Gray anywhere else changes how checking behaves.
    ''' </summary>
    Private ColorUnavailable As Color = Color.Gray
    Dim ScanWbkTag As String
    Dim SearchScope As IO.SearchOption

    Dim CancelReq As Boolean = False
    Dim ScanNeeded As Boolean = False
    Dim ScanModelDeleted As Boolean = False

    Dim CurFolder As String

    Dim mmRenderer As New BizControls.ToolStripBizRenderer

    Private Sub ScannerWbkExplorerForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStripMainMenu.Renderer = mmRenderer
        With mmRenderer
            .BackColorTop = Color.White
            .BackColorBottom = Color.White
        End With

        Me.Text = My.Application.Info.Title

        CurFolder = My.Settings.OptionsScannerCommonFolder
        ScanWbkTag = My.Settings.p_OptionsScannerWbkTag
        ' The label's design-time text is kept in Tag as a format string, and UpdateCounterLabel
        ' fills it with the workbook count. This must run before the first UpdateCounterLabel
        ' call.
        tslblFileCount.Tag = tslblFileCount.Text
        tsbtnClear.Enabled = False
        tsbtnViewFile.Enabled = False
        UpdateCounterLabel()

        With TreeView1
            .CheckBoxes = True
            If tsbtnExpandCollapse.Checked Then .ExpandAll() Else _
             .CollapseAll()
        End With

        With OpenFilesDialog
            .InitialDirectory = CurFolder
            .CheckPathExists = True
            .CheckFileExists = True
            .DefaultExt = "xlsx"
            .ValidateNames = True
            .Multiselect = True
            .SupportMultiDottedExtensions = True
        End With

        With tmr
            .Interval = 1000
            .Stop()
        End With

    End Sub

    ''' <summary>
    ''' Each path is loaded with GemBox only to read its worksheet names. Errors show a message box
    ''' and skip that file without stopping the loop. Choosing the same file again adds a second
    ''' workbook node with the same name.
    ''' </summary>
    Private Sub AddFilesToTree(ByVal FilePaths As String())
        For Each i As String In FilePaths
            Try
                Dim fi As New IO.FileInfo(i)
                ' Names starting with "~" are skipped. The extension tests below ignore case.
                If fi.Exists AndAlso Strings.Left(fi.Name, 1) <> "~" Then
                    ' Load replaces this instance; creating it only gives xf a value.
                    Dim xf As New GemBox.Spreadsheet.ExcelFile
                    Try
                        If fi.Extension.ToLower = ".xls" Then
                            xf = GemBox.Spreadsheet.ExcelFile.Load(fi.FullName, GemBox.Spreadsheet.LoadOptions.XlsDefault)
                        ElseIf fi.Extension.ToLower = ".xlsx" OrElse fi.Extension.ToLower = ".xlsm" Then
                            xf = GemBox.Spreadsheet.ExcelFile.Load(fi.FullName, GemBox.Spreadsheet.LoadOptions.XlsxDefault)
                        Else
                            MsgBox(String.Format("The file {0} is not a valid Excel workbook!", fi.Name))
                            Continue For
                        End If
                    Catch ex As Exception
                        MsgBox(String.Format("The file {0} has an invalid format or is corrupted!", fi.Name))
                        Continue For
                    End Try
                    ' The key is the bare file name, and the folder goes in Tag; btnOK_Click
                    ' combines the two to look up rows.
                    Dim tn As TreeNode = TreeView1.Nodes.Add(fi.Name, fi.Name)
                    With tn
                        .Tag = fi.DirectoryName
                        .ToolTipText = fi.FullName
                        .ForeColor = Color.SteelBlue
                    End With
                    For Each Sheet As GemBox.Spreadsheet.ExcelWorksheet In xf.Worksheets
                        Dim tnSh As TreeNode = tn.Nodes.Add(Sheet.Name, Sheet.Name)
                        Dim sheetUsed As Boolean
                        With tnSh
                            .Checked = SheetIsRegistered(fi.DirectoryName, fi.Name, Sheet.Name, sheetUsed)
                            If tnSh.Checked Then
                                ' A workbook is checked if at least one of its sheets already has
                                ' a row.
                                tn.Checked = True
                                tnSh.ForeColor = ColorUnavailable
                            End If
                        End With
                    Next
                End If
            Catch
                MsgBox(String.Format("Could not open the file: {0}!", i))
            End Try
        Next

        If tsbtnExpandCollapse.Checked Then TreeView1.ExpandAll() Else _
         TreeView1.CollapseAll()
        UpdateCounterLabel()
    End Sub

    Private Sub UpdateCounterLabel()
        ' For example, with three workbook nodes the stored format gets 3 in its placeholder; only
        ' top-level nodes are counted, not sheets.
        tslblFileCount.Text = String.Format(CStr(tslblFileCount.Tag), TreeView1.Nodes.Count)

    End Sub

    ''' <summary>
    ''' Finds a row by the key (folder, workbook, sheet). A folder equal to the app database folder
    ''' is stored as "...\", so it is mapped first. Backslashes are trimmed from both ends, so
    ''' "C:\Data\" matches "C:\Data". Returns True and sets SheetUsed from InUse when a row exists;
    ''' otherwise SheetUsed is left untouched.
    ''' </summary>
    Private Function SheetIsRegistered(ByVal DirName As String, ByVal ScanFile As String, ByVal ScanSheet As String, ByRef SheetUsed As Boolean) As Boolean
        'determines if this is a LiveScanModel record
        If DirName.Trim("\"c) = IO.Path.GetFullPath(My.Settings.AppDbFolder.Trim("\"c)) Then DirName = "...\"
        Dim r As MainStorageDataSet.LiveScanModelsRow = _
                CType(ServiceMasterData.dtLiveScanModels.Rows.Find(New Object() {DirName, ScanFile, ScanSheet}), MainStorageDataSet.LiveScanModelsRow)
        If r Is Nothing Then
            Return False
        Else
            SheetUsed = r.InUse
            Return True
        End If
    End Function


    ''' <summary>
    ''' After adding files, the next dialog opens in the folder of the first selected file; failures
    ''' here keep the old CurFolder.
    ''' </summary>
    Private Sub tsbtnAddFiles_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnAddFiles.Click
        With OpenFilesDialog
            .InitialDirectory = CurFolder
            If OpenFilesDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                AddFilesToTree(.FileNames)
                Try
                    Dim fi As New IO.FileInfo(.FileNames(0))
                    If fi.Exists Then CurFolder = fi.DirectoryName
                Catch ex As Exception
                End Try
            End If
        End With
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub tsbtnExpandCollapse_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbtnExpandCollapse.CheckedChanged
        If tsbtnExpandCollapse.Checked Then TreeView1.ExpandAll() Else _
            TreeView1.CollapseAll()
        TreeView1.Focus()
    End Sub

    ''' <summary>
    ''' A sheet node uses its parent's Tag, because only workbook nodes store the folder. With
    ''' nothing selected, Explorer opens CurFolder. Any error is swallowed.
    ''' </summary>
    Private Sub tsbtnLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnLocation.Click
        Try
            If TreeView1.SelectedNode IsNot Nothing Then
                Dim p As String
                With TreeView1.SelectedNode
                    If .Level = 0 Then
                        p = CStr(.Tag)
                    Else
                        p = CStr(.Parent.Tag)
                    End If
                End With
                Process.Start("explorer.exe", p)
            Else
                Process.Start("explorer.exe", CurFolder)
            End If
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' The full path is rebuilt as folder Tag &amp; "\" &amp; file Name; a sheet node opens its
    ''' parent workbook.
    ''' </summary>
    Private Sub tsbtnViewFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnViewFile.Click
        Try
            If TreeView1.SelectedNode IsNot Nothing Then
                Dim p As String
                With TreeView1.SelectedNode
                    If .Level = 0 Then
                        p = CStr(.Tag) & "\" & .Name
                    Else
                        p = CStr(.Parent.Tag) & "\" & .Parent.Name
                    End If
                End With
                CommonFunctions.OpenExcelProcess(p)
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Stays True while SetCheckBoxes is changing Checked, so AfterCheck does not re-enter it for
    ''' those changes.
    ''' </summary>
    Private CheckEventLock As Boolean = False
    ''' <summary>
    ''' The node the timer passes back to SetCheckBoxes; SetCheckBoxes may swap it for a grey sheet.
    ''' </summary>
    Private LastCheckedNode As TreeNode
    Private WithEvents tmr As New Timer

    Private Sub TreeView1_BeforeCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCheck
    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Programmatic changes arrive with TreeViewAction.Unknown and are ignored, so only user
        ' clicks apply the rules. The timer applies them again one second later to the same node,
        ' or to a grey sheet of a workbook kept checked (Interval set in Load).
        If e.Action <> TreeViewAction.Unknown AndAlso Not CheckEventLock Then
            LastCheckedNode = e.Node
            SetCheckBoxes(e.Node)
            tmr.Start()
        End If
    End Sub
    ''' <summary>
    ''' Workbook node: if any child is grey, the workbook is forced checked. When the user was
    ''' unchecking it, LastCheckedNode becomes that grey child, so the timer re-runs the sheet
    ''' branch. Each child then takes the requested state, except grey ones, which stay checked.
    ''' Example: sheets A (grey) and B, user unchecks the workbook; the workbook stays checked, A
    ''' stays checked, B is unchecked. Sheet node: a grey sheet is re-checked along with its parent;
    ''' otherwise the parent is checked only if some sibling is still checked.
    ''' </summary>
    Private Sub SetCheckBoxes(ByVal n As TreeNode)
        CheckEventLock = True
        If n.Level = 0 AndAlso n.Nodes.Count > 0 Then
            ' Captured before the first loop can force n.Checked to True.
            Dim wanted As Boolean = n.Checked
            For Each c As TreeNode In n.Nodes
                If c.ForeColor = ColorUnavailable Then
                    n.Checked = True
                    If Not wanted Then LastCheckedNode = c
                    Exit For
                End If
            Next
            For Each c As TreeNode In n.Nodes
                c.Checked = wanted OrElse c.ForeColor = ColorUnavailable
            Next
        ElseIf n.Level = 1 Then
            If n.ForeColor = ColorUnavailable Then
                n.Checked = True
                n.Parent.Checked = True
            Else
                ' Cleared first, then set again by the first checked sibling. For example,
                ' unchecking B while C is checked leaves the workbook checked.
                n.Parent.Checked = False
                For Each c As TreeNode In n.Parent.Nodes
                    If c.Checked Then
                        c.Parent.Checked = True
                        Exit For
                    End If
                Next
            End If
        End If
        CheckEventLock = False

    End Sub


    ''' <summary>
    ''' Only adds rows, for checked sheets that have none yet; unchecking a registered sheet removes
    ''' nothing. Changes are persisted even when nothing was added or the limit stopped the loop.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim cancel As Boolean = False
        For Each tn As TreeNode In TreeView1.Nodes
            For Each tnSh As TreeNode In tn.Nodes
                Dim Folder As String = CStr(tn.Tag).Trim("\"c)
                ' Uses the same "...\" mapping as SheetIsRegistered, so keys match existing rows.
                If Folder = IO.Path.GetFullPath(My.Settings.AppDbFolder.Trim("\"c)) Then Folder = "...\"
                Dim r As DataRow = ServiceMasterData.dtLiveScanModels.Rows.Find(New Object() {Folder, tn.Name, tnSh.Name})
                If r Is Nothing And tnSh.Checked Then
                    ' Rows are added only while the table holds fewer than 8. Example: with 7 rows
                    ' and two new sheets checked, the first is added, making 8. The second shows
                    ' the message and sets cancel, which leaves both loops. Rows added before that
                    ' are kept and saved.
                    If ServiceMasterData.dtLiveScanModels.Rows.Count < 8 Then
                        Dim newRow As MainStorageDataSet.LiveScanModelsRow = ServiceMasterData.dtLiveScanModels.NewLiveScanModelsRow
                        With newRow
                            .Folder = Folder
                            .Workbook = tn.Name
                            .Worksheet = tnSh.Name
                            .InUse = True
                            .DateModified = Date.Now
                            ' New rows are marked not yet scanned: zero counts, Available False
                            ' and a fixed early DateScanned.
                            .DateScanned = New Date(1900, 1, 1)
                            .PeriodsCount = 0
                            .EntriesCount = 0
                            .HeadersCount = 0
                            .Available = False
                            .StatusCode = 0
                            .StatusDescription = ""
                        End With
                        ServiceMasterData.dtLiveScanModels.Rows.Add(newRow)
                        ScanNeeded = True
                    Else
                        MsgBox(My.Resources.XlSyncFreeLimitReached, MsgBoxStyle.Information, My.Application.Info.Title)
                        cancel = True
                        Exit For
                    End If
                End If
            Next
            If cancel Then Exit For

        Next
        ServiceMasterData.PersistChangesInLiveScanModels(True)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only workbook nodes can be removed; BeforeSelect keeps sheet nodes from being selected by
    ''' the user.
    ''' </summary>
    Private Sub tsbtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbtnClear.Click
        Dim tn As TreeNode = TreeView1.SelectedNode
        If tn IsNot Nothing AndAlso tn.Level = 0 Then
            tn.Remove()
            UpdateCounterLabel()
        End If
    End Sub

    Private Sub me_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' ScanNeeded is set only when OK added at least one row, so Cancel never requests a scan.
        If ScanNeeded Then
            ServiceGlobalVariables.ExecRqTrScanAll = True
        End If
    End Sub

    Private Sub ScannerWbkExplorerForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub

    Private Sub ToolStripMainMenu_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMainMenu.SizeChanged
        ' Keeps the layout's first row exactly as tall as the tool strip.
        TableLayoutPanel1.RowStyles.Item(0).Height = ToolStripMainMenu.Height
    End Sub

    ''' <summary>
    ''' A user click on a sheet selects its workbook instead. The programmatic reselect arrives as
    ''' Unknown and passes through, which avoids a loop.
    ''' </summary>
    Private Sub TreeView1_BeforeSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        If e.Action = TreeViewAction.Unknown Then
        ElseIf e.Node.Level = 1 Then
            e.Cancel = True
            TreeView1.SelectedNode = e.Node.Parent
        End If
    End Sub


    ''' <summary>
    ''' Clear and View act on a whole workbook, so they are enabled only when a workbook node is
    ''' selected.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        If e.Node Is Nothing OrElse e.Node.Level <> 0 Then
            tsbtnClear.Enabled = False
            tsbtnViewFile.Enabled = False
        Else
            tsbtnClear.Enabled = True
            tsbtnViewFile.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Stopping first makes each click cause a single delayed re-run of the rules.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        tmr.Stop()
        SetCheckBoxes(LastCheckedNode)
    End Sub
End Class
