''' <summary>
''' Edits the scanner workbook tag, the common scan folder and a list of custom column headers, and
''' writes them to My.Settings. Load fills the grid from three semicolon-separated lists that share
''' positions: header IDs, localized defaults and custom texts, so entry i of each describes the
''' same header. HdrMax, set in Load, bounds every later loop, so Load must run before ApplyChanges
''' or Reset. Callers can read DbRecalcNeeded after ApplyChanges to learn whether the tag or headers
''' changed.
''' </summary>
Public Class SettingsControlXLSync
    Public AppReloadNeeded As Boolean = False
    Public DbRecalcNeeded As Boolean = False
    Public RepsRefreshNeeded As Boolean = False

    Private HdrId() As String
    Private HdrLocDef() As String
    Private HdrCustom() As String
    Private HdrMax As Integer

    Private Sub SettingsControlXLSync_Load(sender As Object, _
                                           e As System.EventArgs) Handles MyBase.Load
        Dim i As Integer

        ' The ID count decides HdrMax; the defaults and custom lists need at least as many
        ' entries, or indexing them in the loop below fails.
        HdrId = My.Settings.OptionsScannerWbkHeaderIDs.Split(CType(";", Char))
        HdrLocDef = My.Resources.OptionsScannerWbkHeaders.Split(CType(";", Char))
        HdrCustom = My.Settings.p_OptionsScannerWbkHeadersCustom.Split(CType(";", Char))
        HdrMax = UBound(HdrId) + 1

        With My.Settings
            Me.TextBoxScanTag.Text = .p_OptionsScannerWbkTag
            ' An empty folder falls back to My Documents; the setting is only persisted when
            ' ApplyChanges calls Save.
            If .OptionsScannerCommonFolder = "" Then .OptionsScannerCommonFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            Me.TextBoxScanFolder.Text = .OptionsScannerCommonFolder
        End With

        With DataGridViewScanHdrs
            .ColumnHeadersVisible = False
            ' The ID and default columns stay hidden; only column 2, the custom text, is shown,
            ' with the default as its tooltip.
            .Columns.Item(0).Visible = False
            .Columns.Item(1).Visible = False
            .Rows.Clear()

            For i = 0 To HdrMax - 1
                .Rows.Add(HdrId(i), HdrLocDef(i), HdrCustom(i))
                .Rows.Item(i).Cells(2).ToolTipText = HdrLocDef(i)
            Next
        End With
    End Sub

    Public Function ApplyChanges() As Boolean
        Dim i As Integer
        Dim s As String = ""

        With My.Settings    'changes are not automatically saved
            If Me.TextBoxScanTag.Text <> .p_OptionsScannerWbkTag Then
                ' Surrounding spaces and trailing backslashes are stripped, so " Scan\\ " becomes
                ' "Scan"; the box is updated too so it shows the stored value.
                Me.TextBoxScanTag.Text = Trim(Me.TextBoxScanTag.Text)
                Me.TextBoxScanTag.Text = Me.TextBoxScanTag.Text.TrimEnd(CType("\", Char))
                .p_OptionsScannerWbkTag = Me.TextBoxScanTag.Text
                DbRecalcNeeded = True
            End If

            ' A folder change sets no flag, unlike the tag and headers.
            If Me.TextBoxScanFolder.Text <> .OptionsScannerCommonFolder Then
                Me.TextBoxScanFolder.Text = Trim(Me.TextBoxScanFolder.Text)
                Me.TextBoxScanFolder.Text = Me.TextBoxScanFolder.Text.TrimEnd(CType("\", Char))
                .OptionsScannerCommonFolder = Trim(Me.TextBoxScanFolder.Text)
            End If

            With DataGridViewScanHdrs
                For i = 0 To (HdrMax - 1)
                    ' A ';' typed into a custom header is dropped, because ';' separates the stored
                    ' entries and would shift every later header by one on the next load.
                    s = s & ";" & .Rows.Item(i).Cells(2).Value.ToString.Replace(";", "")
                Next
            End With

            ' For rows "A", "B", "C" the loop yields ";A;B;C" and this leaves "A;B;C", the format
            ' Load splits.
            s = Mid(s, 2)   'remove leading ';'

            If s <> .p_OptionsScannerWbkHeadersCustom Then
                .p_OptionsScannerWbkHeadersCustom = s
                DbRecalcNeeded = True
            End If
            ' Save runs on every call, so values set in Load, such as the My Documents fallback,
            ' are stored even when nothing else changed.
            .Save()
        End With
        Return True
    End Function

    Private Sub btnBrowseScanFolder_Click(sender As Object, _
                                          e As EventArgs) Handles btnBrowseScanFolder.Click
        Using FBD As New FolderBrowserDialog

        With FBD
            .ShowNewFolderButton = True
            ' The dialog opens at the current text; Cancel leaves the box unchanged.
            .SelectedPath = Trim(TextBoxScanFolder.Text)

            If .ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                TextBoxScanFolder.Text = .SelectedPath
            End If

        End With
        End Using
    End Sub

    Private Sub btnReset_Click(sender As Object, e As System.EventArgs) Handles btnReset.Click
        Dim i As Integer

        With DataGridViewScanHdrs
            ' Only the grid is reset to the localized defaults; the settings change once
            ' ApplyChanges saves them.
            .Rows.Clear()

            For i = 0 To HdrMax - 1
                .Rows.Add(HdrId(i), HdrLocDef(i), HdrLocDef(i))
                .Rows.Item(i).Cells(2).ToolTipText = HdrLocDef(i)
            Next
        End With
    End Sub
End Class
