''' <summary>
''' Overlay control whose IsVisible setter swaps it with the charts pane of RepViewerForm. Showing
''' it collapses that pane and hides its toolbar button. Hiding it restores the pane from the
''' RepViewerCharts setting. Clicking the overlay or its button calls RefreshView(False) on
''' RepViewerForm.
''' </summary>
Public Class RefreshViewControl
    Dim b_IsVisible As Boolean = False
    Public Property IsVisible() As Boolean
        Get
            Return b_IsVisible
        End Get
        Set(value As Boolean)
            b_IsVisible = value
            With RepViewerForm
                If value = True Then
                    Me.BringToFront()
                    Me.Visible = True
                    .SplitContainerRight.Panel2Collapsed = True
                    .tsbtnChartsPane.Visible = False
                Else
                    Me.SendToBack()
                    Me.Visible = False
                    .SwitchChartsPanel(My.Settings.RepViewerCharts)
                    .tsbtnChartsPane.Visible = True
                End If
            End With
        End Set
    End Property

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        RepViewerForm.RefreshView(False)
    End Sub

    Private Sub tlpGrid_Click(sender As Object, e As EventArgs) Handles tlpGrid.Click
        ' A click anywhere on the layout panel does the same as the refresh button.
        btnRefresh.PerformClick()
    End Sub

    Private Sub tlpGrid_MouseEnter(sender As Object, e As EventArgs) Handles tlpGrid.MouseEnter
        ' Hovering moves focus to the panel only outside edit mode, so focus stays put while
        ' editing.
        If Not ServiceGlobalVariables.AppInEditMode Then tlpGrid.Focus()
    End Sub
End Class
