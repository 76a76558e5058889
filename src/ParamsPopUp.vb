''' <summary>
''' A pop-up form that shows the settings of one report view, looked up by the view ID given to the
''' Show overload. Showing the form, or moving it while it is visible, calls Reload, which fills the
''' toolbar labels from the view's row. Each label's design-time text is kept in its Tag at load and
''' used as a format string or a "|"-separated list of choices. The description box grows to fit its
''' text, and the form's height then follows the box.
''' </summary>
Public Class ParamsPopUp
    Private MyOwner As QuickSearchPanelControl
    Private HoverViewID As String
    Private drHV As MainStorageDataSet.FinRepViewsRow
    ''' <summary>
    ''' Stores the owner and the view ID before showing, because Show raises VisibleChanged, which
    ''' calls Reload, and Reload needs the ID.
    ''' </summary>
    Overloads Sub Show(ByRef MyOwner As QuickSearchPanelControl, HoverViewID As String)
        Me.MyOwner = MyOwner
        Me.HoverViewID = HoverViewID
        Me.Show()
    End Sub

    Private Sub ParamsPopUp_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        tsControlMenu.Visible = False
        TableLayoutPanel1.RowStyles(0).Height = 0
        ' Copies each label's design-time text into its Tag. Reload overwrites Text, so the Tag is
        ' the only copy of the template left.
        For Each item As ToolStripItem In tsParams.Items
            item.Tag = item.Text
        Next

        rtbDescr.ScrollBars = RichTextBoxScrollBars.None
    End Sub

    Private Sub ParamsPopUp_LocationChanged(sender As Object, e As System.EventArgs) Handles Me.LocationChanged
        If Not Me.Visible Then Return
        Reload()
    End Sub

    Private Sub ParamsPopUp_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Not Me.Visible Then Return
        Reload()
    End Sub

    Sub Reload()
        Try : With Me
            ' Does nothing until an ID has been given, or when no row matches it.
            If HoverViewID = "" Then Return
            drHV = RepViewerCommon.GetFinRepViewRow(HoverViewID)
            If drHV Is Nothing Then Return
            ' Only values 0 to 4 are valid indexes into the Tag list. For example, a type of 2
            ' picks the third "|"-separated entry, while 7 shows "???".
            Dim errFound As Integer = If( _
                drHV.IsRepViewTypeNull OrElse drHV.RepViewType < 0, _
                1, If(drHV.RepViewType <= 4, 0, 1))
            If errFound Then
                .tslblType.Text = "???"
            Else
                .tslblType.Text = CStr(.tslblType.Tag).Split("|"c)(drHV.RepViewType)
            End If
            .tslblYears.Text = String.Format(CStr(.tslblYears.Tag), _
                                             drHV.ViewFromFinYr, _
                                             drHV.ViewToFinYr)
            errFound = If(drHV.IsColSetupNull OrElse drHV.ColSetup < 0, _
                          1, If(drHV.ColSetup <= 4, 0, 1))
            If errFound Then
                .tslblColumnSetup.Text = "---"
            Else
                .tslblColumnSetup.Text = CStr(.tslblColumnSetup.Tag).Split("|"c)(drHV.ColSetup)
            End If
            .tslblTemplate.Text = String.Format(CStr(.tslblTemplate.Tag), _
                                                drHV.RepTempID)
            .tslblScen.Text = String.Format(CStr(.tslblScen.Tag), _
                                            drHV.ScenID)
            ' A CCStatus of 0 uses the first choice as it is. Any other value fills the second
            ' choice with CCID.
            If drHV.CCStatus = 0 Then
                .tslblCC.Text = CStr(.tslblCC.Tag).Split("|"c)(0)
            Else
                .tslblCC.Text = String.Format(CStr(.tslblCC.Tag).Split("|"c)(1), drHV.CCID)
            End If
            .tslblUnits.Text = String.Format(CStr(.tslblUnits.Tag), My.Settings.p_CurrencyPresentationMultiple, My.Settings.p_CurrencyPresentationSymbol)
            ' If ColCumYN is a Boolean, True converts to -1, so the negated value picks index 1,
            ' and False picks index 0.
            .tslblPresentation.Text = CStr(.tslblPresentation.Tag).Split("|"c)(-CInt(drHV.ColCumYN))
            .rtbDescr.Text = drHV.RepViewName
        End With : Catch ex As Exception
            ' Any failure is logged, and the labels set before it keep their new text.
            AppLog.WriteAppLog(AppLog.LogCatEnum.Err, "ParamsPopUp", "Reload", "Info Fill Failed")
        End Try
    End Sub

    Private Sub rtbDescr_ContentsResized(sender As Object, e As ContentsResizedEventArgs) Handles rtbDescr.ContentsResized
        ' Scrollbars are off, so the box grows to the height of its contents plus 5 pixels. That
        ' size change then resizes the form.
        rtbDescr.Height = e.NewRectangle.Height + 5
    End Sub

    Private Sub rtbDescr_SizeChanged(sender As Object, e As EventArgs) Handles rtbDescr.SizeChanged
        Me.Height = tsParams.Height + rtbDescr.Height + 10
    End Sub

    Private Sub tsbtnClose_Click(sender As System.Object, e As System.EventArgs) Handles tsbtnClose.Click
        Me.Close()
    End Sub

End Class
