' Shows a modal settings dialog that swaps page user controls inside PanelHost as toolbar buttons
' are clicked. All eight pages are created with the form, but each is added to PanelHost only the
' first time it is shown and then stays there hidden. When the dialog closes with OK, each page in
' PanelHost is asked through late-bound calls to apply its changes and to report whether a
' restart, database recalculation or report refresh is needed, and a failed apply keeps the dialog
' open. After closing, the form updates the main window's period button, raises global
' recalculation requests, and either closes the main window for a restart or turns
' MainWindow.TrMan back on.
Imports Microsoft.VisualBasic.CallType

Public Class SettingsForm

    ''' <summary>
    ''' These three flags only ever go from False to True while pages are applied. One page needing
    ''' an action is enough to set the flag.
    ''' </summary>
    Private AppReloadNeeded As Boolean = False 'было ли изменено значение настройки, требующее перезапуска приложения
    Private DbRecalcNeeded As Boolean = False 'было ли изменено значение настройки, требующее пересчёта БД
    Private RepsRefreshNeeded As Boolean = False 'было ли изменено значение настройки, требующее обновления отчётов
    ''' <summary>
    ''' An empty value means the first toolbar item opens.
    ''' </summary>
    Private StartPageName As String = "" 'имя стартовой страницы настроек на момент ShowDialog

    ''' <summary>
    ''' This is the page currently shown. It stays Nothing until the first toolbar click is
    ''' simulated in the Shown handler.
    ''' </summary>
    Private ActivePageCtrl As UserControl = Nothing
    ''' <summary>
    ''' The pages are built here, but only pages the user actually visited end up in PanelHost and
    ''' get applied on OK.
    ''' </summary>
    Private SettingsCtrlGeneral As New SettingsControlGeneral
    Private SettingsCtrlPeriod As New SettingsControlPeriod
    Private SettingsCtrlXLSync As New SettingsControlXLSync
    Private SettingsCtrlPublishToExcel As New SettingsControlPublishToExcel
    Private SettingsCtrlThresholds As New SettingsControlThresholds
    Private SettingsCtrlRepLines As New SettingsControlRepLines
    Private SettingsCtrlGUI As New SettingsControlGUI
    Private SettingsCtrlAdvanced As New SettingsControlAdvanced


    'отображение формы в диалоговом окне
    Public Overloads Sub ShowDialog(ByVal StartPage As String)
        ' The name must be stored before the base ShowDialog, because the Shown handler reads it
        ' to choose the first page.
        StartPageName = StartPage
        Me.ShowDialog()
    End Sub

    'загрузка формы
    Private Sub OptionsForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The buttons stay disabled until Shown has switched off TrMan and opened a page.
        btnOK.Enabled = False
        btnCancel.Enabled = False
    End Sub

    'отображение формы
    Private Sub OptionsForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' This is paired with TurnOn in FormClosed, which runs only when no restart follows.
        If Not MainWindow.TrMan Is Nothing Then MainWindow.TrMan.TurnOff() 'выключение системы транспаретов

        'активание элементов управления окном
        btnOK.Enabled = True
        btnCancel.Enabled = True

        If StartPageName = "" Then 'имя страницы не передано, нажимаем на самую верхнюю кнопку меню
            ' Toolbar clicks are simulated by calling the handler directly with event args built
            ' for the chosen item.
            ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(ToolStrip1.Items(0)))
        Else
            ' Both sides are lowercased, so the match ignores case. For example, "xlsync" or
            ' "XLSYNC" both open the XLSync page. An unknown name falls back to the first item.
            Select Case StartPageName.ToLower 'переход на страницу настроек согласно имени
                Case "General".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPageGeneral))
                Case "Period".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPagePeriod))
                Case "XLSync".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPageXLSync))
                Case "PublishToExcel".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPagePublishToExcel))
                Case "Thresholds".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPageThresholds))
                Case "RepLines".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPageRepLines))
                Case "GUI".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPageGUI))
                Case "Advanced".ToLower
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(tsbtnPageAdvanced))
                Case Else 'нажимаем на самую верхнюю кнопку меню
                    ToolStrip1_ItemClicked(ToolStrip1, New ToolStripItemClickedEventArgs(ToolStrip1.Items(0)))
            End Select
        End If
    End Sub

    'переключение кнопок навигационного меню
    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked
        If Not ActivePageCtrl Is Nothing Then
            ' If validation fails on the page being left, the click is ignored and that page stays
            ' shown. On the very first call there is no page yet, so this check is skipped.
            If Not ActivePageCtrl.ValidateChildren Then
                Exit Sub
            End If
        End If
        ' Items are matched by Name. Any item that is not a page button sets ActivePageCtrl to
        ' Nothing and leaves the display unchanged.
        Select Case e.ClickedItem.Name
            Case tsbtnPageGeneral.Name
                ActivePageCtrl = SettingsCtrlGeneral
            Case tsbtnPagePeriod.Name
                ActivePageCtrl = SettingsCtrlPeriod
            Case tsbtnPageXLSync.Name
                ActivePageCtrl = SettingsCtrlXLSync
            Case tsbtnPagePublishToExcel.Name
                ActivePageCtrl = SettingsCtrlPublishToExcel
            Case tsbtnPageThresholds.Name
                ActivePageCtrl = SettingsCtrlThresholds
            Case tsbtnPageRepLines.Name
                ActivePageCtrl = SettingsCtrlRepLines
            Case tsbtnPageGUI.Name
                ActivePageCtrl = SettingsCtrlGUI
            Case tsbtnPageAdvanced.Name
                ActivePageCtrl = SettingsCtrlAdvanced
            Case Else
                ActivePageCtrl = Nothing
        End Select

        If Not ActivePageCtrl Is Nothing Then
            HighlightNaviMenuItem(e.ClickedItem)
            SwitchPageCtrl(ActivePageCtrl)
        End If
    End Sub

    'выделение соответствующего пункта меню
    Private Sub HighlightNaviMenuItem(ByVal ActiveItem As ToolStripItem)
        ' The NavajoWhite back colour marks the current page button. Only ToolStripButton items
        ' carrying that colour are reset, so other items keep their own colours.
        For Each menuitem As ToolStripItem In ToolStrip1.Items
            If menuitem.GetType.Name = "ToolStripButton" Then
                If menuitem.BackColor = Color.NavajoWhite Then
                    menuitem.BackColor = ToolStrip1.BackColor
                    menuitem.Font = New Font(menuitem.Font, FontStyle.Regular)
                End If
            End If
        Next

        With ActiveItem
            .BackColor = Color.NavajoWhite
            ' A new Font is built from the item's own font so that only the style changes.
            .Font = New Font(.Font, FontStyle.Bold)
        End With
    End Sub

    'переключение отображаемого элемента управления
    Private Sub SwitchPageCtrl(ByVal ActivePageCtrl As UserControl)
        ' Every page, including the one about to be shown, is hidden first. This leaves exactly
        ' one visible page.
        For Each conctrl As Control In PanelHost.Controls
            conctrl.Visible = False
        Next

        With ActivePageCtrl
            ' A page already added on an earlier visit is only brought forward. The else branch
            ' runs once per page, on its first visit.
            If PanelHost.Contains(ActivePageCtrl) Then
                .BringToFront()
                .Visible = True
            Else
                ' The page starts at the panel's size but never below 50 by 50. Top docking then
                ' keeps its width tied to the panel while its height stays as set.
                .Width = Math.Max(PanelHost.Width, 50)
                .Height = Math.Max(PanelHost.Height, 50)
                .Dock = DockStyle.Top
                .BorderStyle = BorderStyle.None
                .Margin = New Padding(0, 0, 0, 0)

                ' Once added, the page remains in PanelHost, which is what makes FormClosing apply
                ' it.
                PanelHost.Controls.Add(ActivePageCtrl)
                .BringToFront()
                .Visible = True
            End If
        End With
    End Sub

    'нажатие кнопок ОК и Cancel
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' A Cancel result makes FormClosing skip the apply loop, so edits on the pages are
        ' discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    'закрытие формы
    Private Sub OptionsForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If DialogResult = DialogResult.OK Then
            Dim valApplied As Boolean 'было ли успешно применено новое значение (иногда может не примениться, т.к. значение введено некорректное)
            For Each ctrl As Control In PanelHost.Controls 'для каждого элемента управления страницы настроек
                If TypeOf ctrl Is UserControl Then
                    ' Each page is reached through CallByName. It must expose ApplyChanges
                    ' returning a Boolean and the three flag properties read below.
                    valApplied = CallByName(ctrl, "ApplyChanges", Method)
                    If valApplied Then
                        If CallByName(ctrl, "AppReloadNeeded", CallType.Get) Then
                            AppReloadNeeded = True
                        End If
                        If CallByName(ctrl, "DbRecalcNeeded", CallType.Get) Then
                            DbRecalcNeeded = True
                        End If
                        If CallByName(ctrl, "RepsRefreshNeeded", CallType.Get) Then
                            RepsRefreshNeeded = True
                        End If
                    Else 'если было неправильное значение - окно не закрываем
                        ' Pages earlier in PanelHost's order have already applied their changes
                        ' when a later page fails.
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Next
        End If
        ' This lets the close go ahead for any result other than OK, and for OK once every page
        ' has applied.
        e.Cancel = False
    End Sub
    Private Sub OptionsForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        'отображение текущего периода отчётов в меню
        With My.Settings
            With MainWindow.tsddbtnPeriod
                ' The Tag holds a string array. Element 0 is the label prefix and element 1 is a
                ' format string filled with the start and end years. This runs on every close,
                ' including Cancel.
                .Text = CType(.Tag, String())(0) & " " & ToPerStr(My.Settings.p_PeriodYearPlan, My.Settings.p_PeriodMQPlan)
                .ToolTipText = String.Format(CType(.Tag, String())(1), My.Settings.p_PeriodYearStart, My.Settings.p_PeriodYearEnd)
            End With
        End With

        'запуск пересчёта данных
        If DbRecalcNeeded Then
            ServiceGlobalVariables.ExecRqTrRecalcAll = True
        ElseIf RepsRefreshNeeded Then
            ServiceGlobalVariables.ExecRqViewsResetAll = True
            ServiceGlobalVariables.ExecRqViewsRecalcAll = True
        End If

        ' Restart handling and TrMan reactivation happen only for the UserClosing reason.
        If e.CloseReason = CloseReason.UserClosing Then
            If AppReloadNeeded Then
                AppReloadNeeded = False
                MsgBox(My.Resources.AppMsgRestart, MsgBoxStyle.Information, My.Application.Info.Title)
                ' The flag is set before MainWindow.Close, so it is already true while the main
                ' window closes.
                ServiceGlobalVariables.AppRestarting = True
                MainWindow.Enabled = True   ' Mono ignores Close on a form the modal dialog disabled.
                MainWindow.Close()
            Else
                If Not MainWindow.TrMan Is Nothing Then MainWindow.TrMan.TurnOn()
            End If
        End If
        ' The form is disposed here, so this instance cannot be shown again after the dialog ends.
        Me.Dispose()
    End Sub

End Class
