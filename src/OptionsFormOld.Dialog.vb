' Loads the application's settings into the dialog's controls, writes them back and saves them on
' OK, and starts an application restart when a change needs one. ShowDialog(StartTab) records a
' tab name for Load to select. Load fills every tab from My.Settings, Shown pauses
' MainWindow.TrMan and enables the buttons, and ApplyChanges reads the controls back into
' My.Settings. ApplyChanges sets the shared AppReload flag for changes to the scanner tag,
' headers, language, theme or fonts. FormClosing reads that flag to decide whether to resume
' TrMan, and FormClosed reads it to show the restart message and close MainWindow. Header names
' travel as semicolon-separated strings that are split into parallel arrays indexed by grid row.
Partial Public Class OptionsFormOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' overload function to show Options Form and highlight selected tab
    ''' </summary>
    ''' <param name="StartTab">String with name of Tab to be selected on opening</param>
    ''' <remarks>Valid tab names: GeneralTab, ScannerTab, ThresholdsTab, LineLevelTab, ExcelTab</remarks>
    Public Overloads Sub ShowDialog(ByVal StartTab As String)
        ' The tab name has to be stored before the base ShowDialog runs, because Load reads
        ' StartTabName while the form opens.
        StartTabName = StartTab
        Me.ShowDialog()
    End Sub

    Private Sub OptionsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim x As Integer

        ' Both buttons stay disabled until Me_Shown, so OK cannot run ApplyChanges against
        ' controls that Load has not filled yet.
        btnOK.Enabled = False
        btnCancel.Enabled = False


        With My.Settings
            Me.BackColor = .UIThemeChildWindowBackColor
        End With

        '<BEGIN> SCANNER SETTINGS
        HdrId = My.Settings.OptionsScannerWbkHeaderIDs.Split(";"c)
        ' HdrId, HdrLocDef and HdrCustom are parallel lists and share the row index. HdrMax counts
        ' HdrId only, so the other two lists must hold at least as many entries or the fill loop
        ' throws IndexOutOfRangeException. For example, "A;B;C" gives UBound 2 and HdrMax 3.
        HdrLocDef = My.Resources.OptionsScannerWbkHeaders.Split(";"c)
        HdrCustom = My.Settings.p_OptionsScannerWbkHeadersCustom.Split(";"c)
        HdrMax = (UBound(HdrId) + 1)

        ' In VB a Nothing string compares equal to "", so an unset name also skips the selection.
        If StartTabName <> "" Then 'Start on specific tab?
            Try
                ' If no tab has this name, SelectTab throws. The empty Catch swallows that, and
                ' the designer's default tab stays selected.
                TabControlOptions.SelectTab(StartTabName)
            Catch

            End Try

        End If

        With My.Settings
            'Settings for scanner
            TextBoxScanTag.Text = .p_OptionsScannerWbkTag
            ' On first run the MyDocuments default goes into the settings object itself, not just
            ' the textbox. It is written to disk only when ApplyChanges calls Save.
            If .OptionsScannerCommonFolder = "" Then
                .OptionsScannerCommonFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments 'Get Myfolder value if no value defined (first run)
            End If
            TextBoxScanFolder.Text = .OptionsScannerCommonFolder

        End With

        'Scanner Settings (DataGridView)
        Dim dg = DataGridViewScanHdrs
        ' Only the third column, the custom text, stays visible. The id and default columns still
        ' carry their values for each row.
        dg.ColumnHeadersVisible = False
        dg.Columns(0).Visible = False
        dg.Columns(1).Visible = False
        ' The grid is cleared before filling, so row x lines up with array index x here and in
        ' ApplyChanges.
        dg.Rows.Clear()

        For x = 0 To (HdrMax - 1)
            dg.Rows.Add(HdrId(x), HdrLocDef(x), HdrCustom(x))
            ' The tooltip on the editable cell shows the default header text, so the user can
            ' still see it after overriding it.
            dg.Rows(x).Cells(2).ToolTipText = HdrLocDef(x)
        Next
        '<END> SCANNER SETTINGS

        'Settings under Thresholds
        'DEP: My.Settings Initially created on 1st run by Form_Load of MainWindow
        '<BEGIN> THRESHOLDS
        With My.Settings
            ' Thresholds are displayed through CommonFunctions.ToPercent and read back through
            ' CommonFunctions.FromPercent in ApplyChanges. Text typed in these boxes must
            ' therefore be something FromPercent accepts.
            tbHigh11.Text = CommonFunctions.ToPercent(.OptionsThrHigh11, 0)
            tbHigh12.Text = CommonFunctions.ToPercent(.OptionsThrHigh12, 0)
            tbHigh13.Text = CommonFunctions.ToPercent(.OptionsThrHigh13, 0)
            tbHigh14.Text = CommonFunctions.ToPercent(.OptionsThrHigh14, 0)
            tbHigh15.Text = CommonFunctions.ToPercent(.OptionsThrHigh15, 0)
            tbHigh16.Text = CommonFunctions.ToPercent(.OptionsThrHigh16, 0)

            tbHigh21.Text = CommonFunctions.ToPercent(.OptionsThrHigh21, 0)
            tbHigh22.Text = CommonFunctions.ToPercent(.OptionsThrHigh22, 0)
            tbHigh23.Text = CommonFunctions.ToPercent(.OptionsThrHigh23, 0)
            tbHigh24.Text = CommonFunctions.ToPercent(.OptionsThrHigh24, 0)
            tbHigh25.Text = CommonFunctions.ToPercent(.OptionsThrHigh25, 0)
            tbHigh26.Text = CommonFunctions.ToPercent(.OptionsThrHigh26, 0)

            tbLow11.Text = CommonFunctions.ToPercent(.OptionsThrLow11, 0)
            tbLow12.Text = CommonFunctions.ToPercent(.OptionsThrLow12, 0)
            tbLow13.Text = CommonFunctions.ToPercent(.OptionsThrLow13, 0)
            tbLow14.Text = CommonFunctions.ToPercent(.OptionsThrLow14, 0)
            tbLow15.Text = CommonFunctions.ToPercent(.OptionsThrLow15, 0)
            tbLow16.Text = CommonFunctions.ToPercent(.OptionsThrLow16, 0)

            tbLow21.Text = CommonFunctions.ToPercent(.OptionsThrLow21, 0)
            tbLow22.Text = CommonFunctions.ToPercent(.OptionsThrLow22, 0)
            tbLow23.Text = CommonFunctions.ToPercent(.OptionsThrLow23, 0)
            tbLow24.Text = CommonFunctions.ToPercent(.OptionsThrLow24, 0)
            tbLow25.Text = CommonFunctions.ToPercent(.OptionsThrLow25, 0)
            tbLow26.Text = CommonFunctions.ToPercent(.OptionsThrLow26, 0)

            ' The High and Low panels of each group share one setting. ApplyChanges reads colours
            ' 1 and 2 back from PanelHigh11 and PanelHigh21 only.
            PanelHigh11.BackColor = .OptionsThrColor1
            PanelHigh21.BackColor = .OptionsThrColor2
            PanelLow11.BackColor = .OptionsThrColor1
            PanelLow21.BackColor = .OptionsThrColor2
            PanelZero1.BackColor = .OptionsThrColor0


        End With
        '<END> THRESHOLDS

        '<BEGIN> LINE LEVELS
        With My.Settings
            lblColour0.BackColor = .OptionsDefLineColourLevel0
            lblColour1.BackColor = .OptionsDefLineColourLevel1
            lblColour2.BackColor = .OptionsDefLineColourLevel2
            lblColour3.BackColor = .OptionsDefLineColourLevel3
            lblColour4.BackColor = .OptionsDefLineColourLevel4
            lblColour5.BackColor = .OptionsDefLineColourLevel5
            lblColour6.BackColor = .OptionsDefLineColourLevel6
            lblColour7.BackColor = .OptionsDefLineColourLevel7
            lblColour8.BackColor = .OptionsDefLineColourLevel8
            lblColour9.BackColor = .OptionsDefLineColourLevel9

        End With
        '<END> LINE LEVELS

        '<BEGIN> EXCEL TAB
        With My.Settings
            ' Any stored value other than "xls", including an empty one, selects xlsx.
            ' ApplyChanges only ever writes back "xls" or "xlsx".
            If .OptionsExcelDefExt = "xls" Then
                rbXls.Checked = True
            Else
                rbXlsx.Checked = True
            End If

            cbOutlining.Checked = .OptionsExcelOutline

            ' For an unknown value no location button is checked. ApplyChanges then matches none
            ' of its three branches, and OptionsExcelPublishLocation keeps its stored value.
            Select Case .OptionsExcelPublishLocation
                Case 0 'MyProject
                    rbCurrentProjectFolder.Checked = True
                Case 1 'Custom folder
                    rbCustomFolder.Checked = True
                Case 2 'Ask
                    rbAskFolder.Checked = True
                Case Else
            End Select

            tbSubFolder.Tag = tbSubFolder.Text
            ' The enabled states are worked out once from the loaded radio selection.
            tbSubFolder.Enabled = rbCurrentProjectFolder.Checked
            tbExcelFolder.Enabled = rbCustomFolder.Checked
            btnBrowseExcelFolder.Enabled = rbCustomFolder.Checked

            If .SettingsPublishToExcelCustomSubFolder = "" Then
                .SettingsPublishToExcelCustomSubFolder = tbSubFolder.Tag.ToString    'Default subfolder if settings are empty
            End If
            tbSubFolder.Text = .SettingsPublishToExcelCustomSubFolder

            ' Trim with a char list strips backslashes and spaces from both ends. For example,
            ' AppDbFolder "C:\Data" with subfolder " \Excel\ " shows "C:\Data\Excel".
            lblDefExcelFolder.Text = .AppDbFolder & "\" & .SettingsPublishToExcelCustomSubFolder.Trim("\"c, " "c)


            If .OptionsExcelPublishCustomFolder = "" Then
                ' No separator is added between MyDocuments and DefUserDataSubFolder, so any
                ' backslash has to come from DefUserDataSubFolder itself.
                .OptionsExcelPublishCustomFolder = My.Computer.FileSystem.SpecialDirectories.MyDocuments & DefUserDataSubFolder
                'Get Myfolder value if no value defined (first run)
            End If
            tbExcelFolder.Text = .OptionsExcelPublishCustomFolder

            ' Values other than 0 and 1 leave both buttons unchecked. ApplyChanges then keeps the
            ' stored versioning value.
            Select Case .OptionsExcelPublishVersioning
                Case 0  'Automatic numbers
                    rbUseNumbers.Checked = True
                Case 1  'Automatic Date & Time
                    rbUseDateTimeStamp.Checked = True
                Case Else
            End Select

            ' NumericUpDown.Value throws ArgumentOutOfRangeException if the stored counter lies
            ' outside the control's Minimum and Maximum.
            numUpDownRepCounter.Value = .OptionsExcelPublishVersionCounter
        End With
        '<END> EXCEL TAB

        '<BEGIN> GENERAL TAB
        With My.Settings

            ' EvalFoundStr is the FindIndex predicate and matches entries equal to OptionsUILang.
            ' The loop variable x is reused for the result.
            If Len(.OptionsUILang) > 1 Then
                ' Find value within array, -1 if not found
                x = Array.FindIndex(AppLangs, AddressOf EvalFoundStr)
            Else
                x = -1 ' Not found
            End If
            ' Setting a valid index raises ComboBoxLang_SelectedIndexChanged, which copies the
            ' entry to AppLang. For example, AppLangs {"en","de"} with stored "de" gives x = 1 and
            ' AppLang "de". With -1 the handler ignores the change and AppLang keeps its earlier
            ' value.
            ComboBoxLang.SelectedIndex = x


            ' The theme number is used directly as the combo index, so it must be less than the
            ' number of items or the setter throws.
            ComboBoxTheme.SelectedIndex = .UIThemeNumber
            ' ApplyChanges compares these fields with the settings by reference to decide whether
            ' the fonts changed.
            fontUI = .UIThemeWindowFont
            fontGrid = .UIThemeGridFont
            ' The labels show name, size and style, for example "Arial, 9pt, Bold".
            lblFontUI.Text = String.Format("{0}, {1}pt, {2}", fontUI.Name, fontUI.Size, fontUI.Style)
            lblFontGrid.Text = String.Format("{0}, {1}pt, {2}", fontGrid.Name, fontGrid.Size, fontGrid.Style)
        End With
        '<END> GENERAL TAB

    End Sub

    Private Sub Me_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' TrMan is paused while the dialog is open. FormClosing turns it back on unless a restart
        ' is pending.
        If MainWindow.TrMan IsNot Nothing Then
            MainWindow.TrMan.TurnOff()
        End If
        ' The buttons are enabled only here, after Load has finished and the form is visible.
        btnOK.Enabled = True
        btnCancel.Enabled = True
    End Sub

    ''' <summary>
    ''' Returns False when a publish folder could not be created, which keeps the dialog open. Every
    ''' other setting, including the publish location number, has still been assigned and saved by
    ''' then.
    ''' </summary>
    Private Function ApplyChanges() As Boolean
        Dim x As Integer
        Dim HdrLocStr As String = ""
        Dim DerefFolder As String
        Dim vResult As Boolean = True
        Dim colbTemp As Color
        With My.Settings
            ' The raw text is compared before trimming, so trimming only happens when the text
            ' differs. For example, with "Tag" stored, typing "Tag\" stores "Tag" again and still
            ' sets AppReload.
            If TextBoxScanTag.Text <> .p_OptionsScannerWbkTag Then
                TextBoxScanTag.Text = Trim(TextBoxScanTag.Text)
                TextBoxScanTag.Text = TextBoxScanTag.Text.TrimEnd("\"c)
                .p_OptionsScannerWbkTag = TextBoxScanTag.Text
                AppReload = True
            End If
            If TextBoxScanFolder.Text <> .OptionsScannerCommonFolder Then
                ' VB Trim removes spaces only, and TrimEnd then drops trailing backslashes. For
                ' example, "C:\Scan\ " becomes "C:\Scan". A change here does not trigger a
                ' restart.
                TextBoxScanFolder.Text = Trim(TextBoxScanFolder.Text)
                TextBoxScanFolder.Text = TextBoxScanFolder.Text.TrimEnd("\"c)
                .OptionsScannerCommonFolder = Trim(TextBoxScanFolder.Text)
            End If

            'Scanner Settings (DataGridView)
            With DataGridViewScanHdrs
                ' Each cell value must be non-null, or ToString fails. A semicolon typed into a
                ' cell becomes an extra separator when Load splits the list again.
                For x = 0 To (HdrMax - 1)
                    HdrLocStr = HdrLocStr & ";" & .Rows(x).Cells(2).Value.ToString
                Next
            End With
            ' For example, cells "A" and "B" build ";A;B", which becomes "A;B". With no rows the
            ' result is "".
            HdrLocStr = Mid(HdrLocStr, 2)                   'Remove first char = intentional semicolon as boundary to concatenation to previous substring
            If HdrLocStr <> .p_OptionsScannerWbkHeadersCustom Then
                .p_OptionsScannerWbkHeadersCustom = HdrLocStr
                AppReload = True
            End If

            '<BEGIN> Thresholds Tab ----------------------------------------------------------
            'Negative percent values supported by Unicode minus sign, U+2212, typed in italics.
            .OptionsThrHigh11 = CommonFunctions.FromPercent(tbHigh11.Text)
            ' FromPercent converts each box back to the stored value, the reverse of ToPercent in
            ' Load.
            .OptionsThrHigh12 = CommonFunctions.FromPercent(tbHigh12.Text)
            .OptionsThrHigh13 = CommonFunctions.FromPercent(tbHigh13.Text)
            .OptionsThrHigh14 = CommonFunctions.FromPercent(tbHigh14.Text)
            .OptionsThrHigh15 = CommonFunctions.FromPercent(tbHigh15.Text)
            .OptionsThrHigh16 = CommonFunctions.FromPercent(tbHigh16.Text)

            .OptionsThrHigh21 = CommonFunctions.FromPercent(tbHigh21.Text)
            .OptionsThrHigh22 = CommonFunctions.FromPercent(tbHigh22.Text)
            .OptionsThrHigh23 = CommonFunctions.FromPercent(tbHigh23.Text)
            .OptionsThrHigh24 = CommonFunctions.FromPercent(tbHigh24.Text)
            .OptionsThrHigh25 = CommonFunctions.FromPercent(tbHigh25.Text)
            .OptionsThrHigh26 = CommonFunctions.FromPercent(tbHigh26.Text)

            .OptionsThrLow11 = CommonFunctions.FromPercent(tbLow11.Text)
            .OptionsThrLow12 = CommonFunctions.FromPercent(tbLow12.Text)
            .OptionsThrLow13 = CommonFunctions.FromPercent(tbLow13.Text)
            .OptionsThrLow14 = CommonFunctions.FromPercent(tbLow14.Text)
            .OptionsThrLow15 = CommonFunctions.FromPercent(tbLow15.Text)
            .OptionsThrLow16 = CommonFunctions.FromPercent(tbLow16.Text)

            .OptionsThrLow21 = CommonFunctions.FromPercent(tbLow21.Text)
            .OptionsThrLow22 = CommonFunctions.FromPercent(tbLow22.Text)
            .OptionsThrLow23 = CommonFunctions.FromPercent(tbLow23.Text)
            .OptionsThrLow24 = CommonFunctions.FromPercent(tbLow24.Text)
            .OptionsThrLow25 = CommonFunctions.FromPercent(tbLow25.Text)
            .OptionsThrLow26 = CommonFunctions.FromPercent(tbLow26.Text)

            ' Only one panel per colour is read back, so the matching Low panels are not saved.
            .OptionsThrColor1 = PanelHigh11.BackColor
            .OptionsThrColor2 = PanelHigh21.BackColor
            .OptionsThrColor0 = PanelZero1.BackColor
            '<END> Thresholds Tab -------------------------------------------------------------

            '<BEGIN> Line levels ----------------------------------------------------------------
            .OptionsDefLineColourLevel0 = lblColour0.BackColor
            .OptionsDefLineColourLevel1 = lblColour1.BackColor
            .OptionsDefLineColourLevel2 = lblColour2.BackColor
            .OptionsDefLineColourLevel3 = lblColour3.BackColor
            .OptionsDefLineColourLevel4 = lblColour4.BackColor
            .OptionsDefLineColourLevel5 = lblColour5.BackColor
            .OptionsDefLineColourLevel6 = lblColour6.BackColor
            .OptionsDefLineColourLevel7 = lblColour7.BackColor
            .OptionsDefLineColourLevel8 = lblColour8.BackColor
            .OptionsDefLineColourLevel9 = lblColour9.BackColor
            '<END> Line levels ----------------------------------------------------------------

            '<BEGIN> Publish to Excel Tab -------------------------------------------------------
            .OptionsExcelOutline = cbOutlining.Checked
            ' Any state other than xls checked saves "xlsx".
            If rbXls.Checked = True Then
                .OptionsExcelDefExt = "xls"
            Else
                .OptionsExcelDefExt = "xlsx"
            End If

            ' The label is rebuilt from the current textbox rather than the stored subfolder, so
            ' the folder created below matches what the user typed.
            lblDefExcelFolder.Text = .AppDbFolder & "\" & tbSubFolder.Text.Trim("\"c, " "c)

            ' The location number is set before the folder check, so it is saved even when
            ' CreateUserFolder fails.
            If rbCurrentProjectFolder.Checked = True Then
                .OptionsExcelPublishLocation = 0
                DerefFolder = lblDefExcelFolder.Text

                ' Only a True result from CreateUserFolder stores the subfolder. Otherwise vResult
                ' becomes False, and btnOK_Click leaves the dialog open.
                If CommonFunctions.CreateUserFolder(DerefFolder, False, "[MyDocuments]", False, "") = True Then

                    .SettingsPublishToExcelCustomSubFolder = tbSubFolder.Text.Trim("\"c, " "c)
                Else
                    vResult = False
                End If
            End If
            If rbCustomFolder.Checked = True Then
                .OptionsExcelPublishLocation = 1
                DerefFolder = tbExcelFolder.Text.Trim
                ' The custom folder path is stored only when CreateUserFolder returns True for it.
                If CommonFunctions.CreateUserFolder(DerefFolder, False, "[MyDocuments]", False, "") = True Then
                    .OptionsExcelPublishCustomFolder = tbExcelFolder.Text.Trim
                Else
                    vResult = False
                End If
            End If
            If rbAskFolder.Checked = True Then
                .OptionsExcelPublishLocation = 2
            End If

            ' If neither versioning button is checked, the stored value stays unchanged.
            If rbUseNumbers.Checked = True Then
                .OptionsExcelPublishVersioning = 0
            End If
            If rbUseDateTimeStamp.Checked = True Then
                .OptionsExcelPublishVersioning = 1
            End If

            ' CInt rounds the Decimal from the up-down control to the nearest integer.
            .OptionsExcelPublishVersionCounter = CInt(numUpDownRepCounter.Value)

            '<END> Publish to Excel Tab -------------------------------------------------------

            '<BEGIN> General Tab -------------------------------------------------------

            If AppLang <> .OptionsUILang Then
                ' AppLang comes from the language combo handler, so changing the language triggers
                ' a restart.
                .OptionsUILang = AppLang
                AppReload = True
            End If


            ' CByte throws OverflowException if no theme is selected (index -1), so a selection is
            ' required.
            If CByte(ComboBoxTheme.SelectedIndex) <> .UIThemeNumber Then
                .UIThemeNumber = CByte(ComboBoxTheme.SelectedIndex)

                ' Selection 1 gives case 0 and the Theme2 defaults, and selection 2 gives the
                ' Theme3 defaults. Selection 0, or any higher index, falls to Case Else and the
                ' Theme1 defaults.
                Select Case (.UIThemeNumber - 1)
                    Case 0
                        .UIThemeMainWindowBackColor = .UITheme2DefMainWindowBackColor
                        .UIThemeMainToolStripBackColor = .UITheme2DefMainToolStripBackColor

                        .UIThemeChildWindowBackColor = .UITheme2DefChildWindowBackColor
                        .UIThemeChildToolStripBackColor = .UITheme2DefChildToolStripBackColor

                        .UIThemeChildTitleBarBackColor = .UITheme2DefChildTitleBarBackColor
                        .UIThemeGridHeadersBackColor = .UITheme2DefGridHeadersBackColor
                        .UIThemeGridHeadersForeColor = .UITheme2DefGridHeadersForeColor


                    Case 1
                        .UIThemeMainWindowBackColor = .UITheme3DefMainWindowBackColor
                        .UIThemeMainToolStripBackColor = .UITheme3DefMainToolStripBackColor

                        .UIThemeChildWindowBackColor = .UITheme3DefChildWindowBackColor
                        .UIThemeChildToolStripBackColor = .UITheme3DefChildToolStripBackColor

                        .UIThemeChildTitleBarBackColor = .UITheme3DefChildTitleBarBackColor
                        .UIThemeGridHeadersBackColor = .UITheme3DefGridHeadersBackColor
                        .UIThemeGridHeadersForeColor = .UITheme3DefGridHeadersForeColor

                    Case Else 'Vista-like (3 reserved for further definition and used for testing purposes)
                        .UIThemeMainWindowBackColor = .UITheme1DefMainWindowBackColor
                        .UIThemeMainToolStripBackColor = .UITheme1DefMainToolStripBackColor

                        .UIThemeChildWindowBackColor = .UITheme1DefChildWindowBackColor
                        .UIThemeChildToolStripBackColor = .UITheme1DefChildToolStripBackColor

                        .UIThemeChildTitleBarBackColor = .UITheme1DefChildTitleBarBackColor
                        .UIThemeGridHeadersBackColor = .UITheme1DefGridHeadersBackColor
                        .UIThemeGridHeadersForeColor = .UITheme1DefGridHeadersForeColor
                End Select
                AppReload = True
            End If

            ' IsNot compares object references, not font descriptions. Any Font object other than
            ' the one loaded counts as a change.
            If fontUI IsNot .UIThemeWindowFont Or fontGrid IsNot .UIThemeGridFont Then
                .UIThemeWindowFont = fontUI
                .UIThemeGridFont = fontGrid
                AppReload = True
            End If


            ' Save writes every assignment made above, even when vResult is False.
            .Save()

        End With

        Return vResult
    End Function

    Private Sub ComboBoxLang_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxLang.SelectedIndexChanged
        If ComboBoxLang.SelectedIndex > -1 Then
            ' An index of -1 is ignored, so AppLang keeps its previous value.
            AppLang = AppLangs(ComboBoxLang.SelectedIndex)
        End If

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' If ApplyChanges fails, the dialog stays open for correction. AppReload may already be
        ' True at that point, so a later Cancel or X still leads to the restart.
        If ApplyChanges() Then Me.Close()

    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel skips ApplyChanges, but any AppReload left over from a failed OK is still acted
        ' on in FormClosed.
        Me.Close()
    End Sub

    'Cleanup in case form has been closed by clicking the X button
    Private Sub OptionsForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        'Free the allocated memory and active handles
        Me.Dispose()
        ' Form.Close called from OK or Cancel also reports UserClosing, so all three ways of
        ' closing reach this check.
        If e.CloseReason = CloseReason.UserClosing Then
            If AppReload Then

                ' The flag is reset before MainWindow closes, and AppRestarting tells the main
                ' window the close is part of a restart.
                AppReload = False
                MsgBox(My.Resources.AppMsgRestart, MsgBoxStyle.Information, My.Application.Info.Title)
                'Close Main window
                ServiceGlobalVariables.AppRestarting = True
                MainWindow.Close()
            End If

        End If

    End Sub


    Private Sub OptionsForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' FormClosing runs before FormClosed. The buttons are disabled so they cannot be clicked
        ' again while the form closes.
        btnOK.Enabled = False
        btnCancel.Enabled = False
        e.Cancel = False

        If e.CloseReason = CloseReason.UserClosing Then
            ' When a restart is pending, TrMan stays off because FormClosed will close MainWindow.
            If Not AppReload Then

                'Release the TimeReminder
                If MainWindow.TrMan IsNot Nothing Then
                    MainWindow.TrMan.TurnOn()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Used as the Array.FindIndex predicate in Load. It returns True for an entry equal to the
    ''' stored UI language.
    ''' </summary>
    Private Function EvalFoundStr(ByVal s As String) As Boolean
        ' Determine whether to include in array.
        If s = My.Settings.OptionsUILang Then   'if has been found previously
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub btnBrowseScanFolder_Click(sender As Object, e As EventArgs) Handles btnBrowseScanFolder.Click
        ' The dialog opens at the trimmed current path. Only an OK result replaces the textbox
        ' text, so cancelling keeps the old value.
        Dim objSelectFolder As New FolderBrowserDialog
        With objSelectFolder
            .ShowNewFolderButton = True
            .SelectedPath = Trim(TextBoxScanFolder.Text)
            'Show the dialog and only continue when a valid folder has been selected
            If (.ShowDialog(Me) = DialogResult.OK) Then TextBoxScanFolder.Text = .SelectedPath
        End With

    End Sub

    Private Sub btnBrowseExcelFolder_Click(sender As Object, e As EventArgs) Handles btnBrowseExcelFolder.Click
        ' This works the same way as the scanner browse button. The button is enabled only when
        ' the custom folder option was checked at load.
        Dim objSelectFolder As New FolderBrowserDialog
        With objSelectFolder
            .ShowNewFolderButton = True
            .SelectedPath = Trim(tbExcelFolder.Text)
            'Show the dialog and only continue when a valid folder has been selected
            If (.ShowDialog(Me) = DialogResult.OK) Then tbExcelFolder.Text = .SelectedPath
        End With
    End Sub
End Class
