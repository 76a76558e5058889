' Plots the numeric columns of one grid row from a view control as a chart. Columns whose names
' start with "A" or "2" go to the first series, and those starting with "B" go to the second.
' CreateChart takes the view control from its argument, or else from RepViewerForm's active
' docker, then reads the selected row index from that control's grid and the matching row of its
' DataTable. The form builds the chart once when shown. On closing it calls UpdateSelector(False)
' to undo the UpdateSelector(True) call made in CreateChart.
Imports System.Windows.Forms.DataVisualization.Charting

Public Class ChartsForm
    Dim dtSource As DataTable
    Dim SelGrid As DataGridView
    Dim SelViewCtrl As UniViewControl   ' Selected ViewControl
    Dim SelRow As Integer               ' Selected row
    ''' <summary>
    ''' Chart width in pixels is the point count of series 0 times this, e.g. 12 plotted columns
    ''' give 600.
    ''' </summary>
    Dim ChartWidthMultiplier As Integer = 50     ' Each bar in the chart will be multiplied by this
    Private Sub ChartsForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Me.Dispose()
    End Sub
    Private Sub ChartsForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If SelViewCtrl IsNot Nothing Then
            SelViewCtrl.UpdateSelector(False)
        End If
    End Sub
    Private Sub ChartsForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        With My.Settings
        End With
        ' Math.Max keeps the width at zero when the panel is narrower than 6 pixels, instead of
        ' going negative.
        Chart1.Width = Math.Max(Panel1.Width - 6, 0)
    End Sub
    Private Sub ChartsForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CreateChart()
    End Sub
    ''' <summary>
    ''' Builds the chart on base of the currently selected row 
    ''' </summary>
    Public Sub CreateChart(Optional ByRef OwnerControl As UniViewControl = Nothing)
        tslblDatarow.Text = ""

        ' The chart stays hidden until it is fully rebuilt, so every early exit below leaves it
        ' hidden with an empty row label.
        Chart1.Visible = False
        If OwnerControl Is Nothing Then
            ' Look for currently selected Viewcontrol
            If FormIsLoaded(RepViewerForm.Name) = 0 Then Exit Sub
            With RepViewerForm
                If .ActiveViewDocker Is Nothing Then Exit Sub
                SelViewCtrl = .ActiveViewDocker.UVC
            End With
        Else
            SelViewCtrl = OwnerControl
        End If
        If SelViewCtrl Is Nothing Then
            Exit Sub    ' No UVC
        End If
        SelGrid = SelViewCtrl.DataGridView1
        dtSource = SelViewCtrl.dtSource
        ' Update selector to display the currently selected row in the grid
        SelViewCtrl.UpdateSelector(True)

        ' Only the first selected row is charted; with no selection nothing is drawn.
        If SelGrid.SelectedRows.Count > 0 Then
            SelRow = SelGrid.SelectedRows.Item(0).Index
        Else
            Exit Sub
        End If
        If dtSource(SelRow) Is Nothing Then Exit Sub

        If SelGrid Is Nothing Or SelViewCtrl Is Nothing Then
            Exit Sub
        End If
        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        ' Columns before FirstVarColsIx are skipped, and each grid column is matched to its table
        ' column by name.
        For FldCtr As Integer = SelViewCtrl.FirstVarColsIx To SelGrid.Columns.Count - 1
            Dim dgColumn As DataGridViewColumn = SelGrid.Columns(FldCtr)
            Dim dtColumn As DataColumn = dtSource.Columns(dgColumn.Name)
            ' Only Decimal columns whose first character is A, B or 2 are plotted; the rest are
            ' ignored.
            If dtColumn.DataType.Name = "Decimal" And InStr("AB2", Strings.Left(dtColumn.ColumnName, 1)) > 0 Then
                Dim dValue As Decimal = CDec(dtSource(SelRow).Item(dgColumn.Name))
                ' The x label drops leading A and B characters, and a four-character result is
                ' bracketed, e.g. "B1234" gives "[1234]", while a name starting with "2" keeps
                ' every character.
                Dim ColIndex As String = dtColumn.ColumnName.TrimStart("A"c, "B"c)
                If Len(ColIndex) = 4 Then
                    ColIndex = String.Format("[{0}]", ColIndex)
                End If
                Select Case Strings.Left(dtColumn.ColumnName, 1)
                    Case "2", "A"
                        Chart1.Series(0).Points.AddXY(ColIndex, dValue)
                    Case "B"    ' Budget
                        Chart1.Series(1).Points.AddXY(ColIndex, dValue)
                End Select

            End If
        Next
        ' Width follows only the count of points in series 0; series 1 does not change it.
        Chart1.Width = Chart1.Series(0).Points.Count * Me.ChartWidthMultiplier

        ' ============================ Chart Area ========================
        With Chart1.ChartAreas(0)
            With .Position
                .Width = 100
                .Height = 100
                .X = 0
                .Y = 3
            End With
            .AxisX.Interval = 1
            .AxisY.LabelStyle.Format = "#,##0"
        End With
        Chart1.Series(1).BorderWidth = 3
        ' The status label joins the values of the row's columns 2, 3 and 4, separated by spaces.
        tslblDatarow.Text = dtSource(SelRow).Item(2) & " " & dtSource(SelRow).Item(3) & " " & dtSource(SelRow).Item(4)
        Chart1.Visible = True
    End Sub

    Private Sub tsbtnClose_Click(sender As Object, e As EventArgs) Handles tsbtnClose.Click
        RepViewerForm.SwitchChartsPanel(False)
    End Sub
End Class
