''' <summary>
''' Switches the report viewer between a single-view layout and a charts layout through IsVisible,
''' acting only when the value actually changes. Showing clears the form's active view docker,
''' raises and shows this control, collapses the right split panel, hides the charts pane button and
''' sets the params panel state to 0. Hiding reverses this: it switches the charts panel from
''' settings and sets the state to 1. The backing field starts False, so an initial assignment of
''' False does nothing.
''' </summary>
Public Class MultipleViewsControl
    Private b_IsVisible As Boolean = False

    Public Property IsVisible() As Boolean
        Get
            Return b_IsVisible
        End Get
        Set(value As Boolean)
            If value <> b_IsVisible Then

                b_IsVisible = value
                With RepViewerForm
                    If value = True Then
                        ' Viewer
                        RepViewerForm.ActiveViewDocker = Nothing
                        Me.BringToFront()
                        Me.Visible = True
                        .SplitContainerRight.Panel2Collapsed = True
                        .tsbtnChartsPane.Visible = False
                        RepViewerForm.ParamsPanelCtrl.ExpandCollapseState = 0

                    Else
                        ' Charts
                        Me.SendToBack()
                        Me.Visible = False
                        .SwitchChartsPanel(My.Settings.RepViewerCharts)
                        .tsbtnChartsPane.Visible = True
                        RepViewerForm.ParamsPanelCtrl.ExpandCollapseState = 1
                    End If
                End With
            End If
        End Set
    End Property

End Class
