Public Class RepTemplatesEngine
    ''' <summary>
    ''' Status codes stored in each template's StatusCode; only templates flagged as needing a
    ''' recalc are rebuilt by the no-argument overload.
    ''' </summary>
    Private Const StatusOkEnum As Int32 = 0
    Private Const StatusNeedsRecalcEnum As Int32 = 1
    Private Const FSIEnum As Int32 = 0
    Private Const AcctEnum As Int32 = 1
    Private Const SumEnum As Int32 = 2
    Private Const TextEnum As Int32 = 3

    Private rtl As RepTemplateLinesClass
    Private dv As DataView

    Public Sub New()
        rtl = New RepTemplateLinesClass
        dv = rtl.dtRepTemplateLines.DefaultView
        ' The recalc loop walks lines by view position, so this sort by LineOrder is what makes
        ' "preceding" and "following" mean line order.
        dv.Sort = "LineOrder"
    End Sub

    Public Sub RecalculateLines()

        For Each RepT As MainStorageDataSet.RepTemplatesRow In ServiceMasterData.dtRepTemplates.Rows
            If RepT.StatusCode = StatusNeedsRecalcEnum Then
                RecalculateLines(RepT.RepTemplateID)
            End If
        Next
    End Sub

    Public Sub RecalculateLines(ByVal RepTemplateId As String)
        ' _________________________________________
        '
        ' Updates ParentLineId for an RT
        ' _________________________________________

        If RepTemplateId = "" Then Exit Sub

        Dim currRepTempRow As MainStorageDataSet.RepTemplatesRow = CType(ServiceMasterData.dtRepTemplates.Rows.Find(RepTemplateId), MainStorageDataSet.RepTemplatesRow)
        If currRepTempRow Is Nothing Then Exit Sub

        ' anything that remains unspecified is considered unindexed Report
        If currRepTempRow.IsRepStyleNull Then Exit Sub

        ' Set LineIndex of children
        Dim LineStepIncrement As Int32
        Select Case currRepTempRow.RepStyle
            Case "T"            ' Tree
                ' Top Down
                LineStepIncrement = -1
            Case "A"            ' Anglo
                ' Bottom Up
                LineStepIncrement = 1
            Case Else
                ' for now = unspecified
                Exit Sub
        End Select

        MainWindow.MainStatusLabel.Text = String.Format("{0} '{1}'", My.Resources.MainStatusLblRecalculating, RepTemplateId)
        ' Cleared first so the view holds only this template's lines.
        rtl.dtRepTemplateLines.Rows.Clear()
        rtl.LoadRepTemplateLines(currRepTempRow.RepTemplateID)

        Dim max, cur, i, j, k As Int32
        max = rtl.dtRepTemplateLines.Rows.Count - 1
        ' Tree scans from each line back towards the first line, Anglo scans forward towards the
        ' last line.
        If LineStepIncrement = 1 Then
            cur = max
        Else
            cur = 0
        End If

        With dv
            ' With fewer than two lines no ParentLineID is reset.
            If max > 0 Then

                For i = 0 To max

                    ' This nulls the top level
                    dv(i)("ParentLineID") = -1

                    ' Example, Tree with levels 1,2,3,2: the last line scans back past the level 3
                    ' and level 2 lines and takes the level 1 line as parent. For Anglo with
                    ' levels 3,2,1, the first line takes the next line as parent.
                    For j = i To cur Step LineStepIncrement

                        ' ParentLine defined as 'First' Line at an 'Upper' Level that directly precedes the current line.
                        ' Adds Or removes ParentLineId As needed

                        If CInt(dv(j)("Level")) < CInt(dv(i)("Level")) Then
                            ' upper level
                            If (CInt(dv(j)("LineFunction")) <> TextEnum) Then
                                ' not commentary
                                dv(i)("ParentLineID") = dv(j)("LineAutoID")
                                ' Leaves only the inner scan, so the nearest qualifying line wins.
                                Exit For
                            End If

                        End If
                    Next

                Next

            End If

        End With

        ' Lines are written before the status is set to OK.
        rtl.UpdateRepTemplateLines()
        ' This updates the statuscode so that it no longer requires recalculating
        currRepTempRow.StatusCode = StatusOkEnum
        ServiceMasterData.UpdateRepTemplates()
        MainWindow.MainStatusLabel.Text = My.Resources.MainStatusLblReady

    End Sub
End Class
