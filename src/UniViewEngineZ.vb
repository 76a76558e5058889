''' <summary>
''' Builds a comparison table, dtZ, from two UniViewEngineX instances: EngineA is refreshed with
''' False and EngineB with True. The table has one row per report template line. For each period and
''' each financial year it holds four columns: A (from EngineA), B (from EngineB), D = A − B, and R
''' = D / B. Refresh drives the sequence: both engines refresh, PrepareDtZ rebuilds the schema and
''' rows, then ProcessDtZ looks up each LineID in each engine's dtX to fill the values. The worker
''' in bw is shared by every step, and each step checks it for cancellation.
''' </summary>
Public Class UniViewEngineZ
    Public dtZ As New DataTable
    ''' <summary>
    ''' Index bounds of the period column block and the year column block inside dtZ, set while
    ''' PrepareDtZ builds the schema.
    ''' </summary>
    Dim ZPerCol0 As Integer, ZPerCol1 As Integer, ZYrCol0 As Integer, ZYrCol1 As Integer
    Dim OwnerViewerControl As UniViewControl
    Dim strPer As String
    ''' <summary>
    ''' PeriodMQMax, PeriodType and PeriodMQEnd come from here, and PrepareDtZ and ProcessDtZ must
    ''' read the same values so that the column names they build match.
    ''' </summary>
    Dim Args As New TrBwArgsClass
    Dim bw As ComponentModel.BackgroundWorker
    Dim EngineA As UniViewEngineX
    Dim EngineB As UniViewEngineX
    Dim RepTemplateLines As New RepTemplateLinesClass

    Public Sub New(ByRef OwnerControl As UniViewControl)
        OwnerViewerControl = OwnerControl
        EngineA = New UniViewEngineX(OwnerViewerControl)
        EngineB = New UniViewEngineX(OwnerViewerControl)
    End Sub

    ''' <summary>
    ''' Returns False if either engine fails or cancellation is pending; the engines must refresh
    ''' first because ProcessDtZ reads their dtX tables.
    ''' </summary>
    Public Function Refresh(ByVal B As ComponentModel.BackgroundWorker) As Boolean
        bw = B
        If Not EngineA.Refresh(bw, False) Then Return False
        If Not EngineB.Refresh(bw, True) Then Return False
        PrepareDtZ()
        ProcessDtZ()

        ' PrepareDtZ and ProcessDtZ exit quietly on cancellation, so this check turns a half-built
        ' table into a False result.
        If bw.CancellationPending Then Return False
        Return True
    End Function

    Private Sub PrepareDtZ()
        Dim ZCol As DataColumn
        Dim dtTmp As DataTable
        Dim row As DataRow
        Dim YrCtr As Integer
        Dim strIndent As String

        Dim MQ As Byte
        Dim CalYr As Integer, CalMQ As Byte
        Dim iYr As Integer
        Dim ID As DataRow
        Dim Tbl As DataTable

        If bw.CancellationPending Then Exit Sub

        Tbl = dtZ
        ' Reset drops rows, columns and the primary key, so each refresh rebuilds the schema from
        ' nothing.
        Tbl.Reset()
        Tbl.Columns.Add("RepID", Type.GetType("System.String"))
        Tbl.Columns.Add("LineID", Type.GetType("System.Int64"))
        Tbl.Columns.Add("FSI", Type.GetType("System.String"))
        Tbl.Columns.Add("UserLineID", Type.GetType("System.String"))
        Tbl.Columns.Add("LineName1", Type.GetType("System.String"))
        Tbl.Columns.Add("LineName2", Type.GetType("System.String"))
        Tbl.Columns.Add("Level", Type.GetType("System.Int16"))
        Tbl.Columns.Add("Order", Type.GetType("System.Int16"))
        Tbl.Columns.Add("ParentID", Type.GetType("System.String"))
        Tbl.Columns.Add("LineType", Type.GetType("System.String"))
        Tbl.Columns.Add("Subtract", Type.GetType("System.Boolean"))
        Tbl.Columns.Add("Reverse", Type.GetType("System.Boolean"))
        Tbl.Columns.Add("Hidden", Type.GetType("System.Boolean"))
        Tbl.Columns.Add("LineFunction", Type.GetType("System.Int16"))
        Tbl.Columns.Add("ThrLow1", Type.GetType("System.Decimal"))
        Tbl.Columns.Add("ThrLow2", Type.GetType("System.Decimal"))
        Tbl.Columns.Add("ThrHigh1", Type.GetType("System.Decimal"))
        Tbl.Columns.Add("ThrHigh2", Type.GetType("System.Decimal"))
        Tbl.Columns.Add("ThrIsAmount", Type.GetType("System.Boolean"))
        Tbl.Columns.Add("LineColour", Type.GetType("System.Int32"))
        Tbl.Columns.Add("LineStyle", Type.GetType("System.Int16"))
        Tbl.Columns.Add("StatusCode", Type.GetType("System.Int16"))
        Tbl.Columns.Add("ZeroVal", Type.GetType("System.Boolean"))
        ' LineID is the key, so a template with a repeated LineAutoID makes Rows.Add throw.
        Tbl.PrimaryKey = {Tbl.Columns("LineID")}
        Tbl.Columns("ZeroVal").DefaultValue = 0

        ' The column count before the loop equals the index of the first period column about to be
        ' added.
        ZPerCol0 = dtZ.Columns.Count
        For iYr = OwnerViewerControl.GridFromFinYr To OwnerViewerControl.GridToFinYr
            For MQ = 1 To Args.PeriodMQMax
                CalYr = ToCalYr(iYr, MQ, Args.PeriodType, Args.PeriodMQEnd)
                CalMQ = ToCalMQ(MQ, Args.PeriodType, Args.PeriodMQEnd)
                ' Calendar year, then PeriodType, then the month or quarter number left-padded
                ' with zeros to the digit count of PeriodMQMax: with PeriodMQMax 12 the width is 2
                ' and CalMQ 3 becomes 03; with PeriodMQMax 4 the width is 1 and it stays 3.
                strPer = CStr(CalYr) & Args.PeriodType & Right("0" & CStr(CalMQ), Len(Format(Args.PeriodMQMax, "")))
                ' Four decimal columns per period share the same suffix and differ only in the
                ' leading letter.
                ZCol = Tbl.Columns.Add("A" & strPer, Type.GetType("System.Decimal"))
                ZCol = Tbl.Columns.Add("B" & strPer, Type.GetType("System.Decimal"))
                ZCol = Tbl.Columns.Add("D" & strPer, Type.GetType("System.Decimal"))
                ZCol = Tbl.Columns.Add("R" & strPer, Type.GetType("System.Decimal"))
            Next
        Next
        ZPerCol1 = dtZ.Columns.Count - 1

        ' Year columns follow straight after the period block and use the financial year number
        ' itself as the suffix, not a calendar year.
        ZYrCol0 = ZPerCol1 + 1
        For YrCtr = OwnerViewerControl.GridFromFinYr To OwnerViewerControl.GridToFinYr
            ZCol = Tbl.Columns.Add("A" & YrCtr.ToString, Type.GetType("System.Decimal"))
            ZCol = Tbl.Columns.Add("B" & YrCtr.ToString, Type.GetType("System.Decimal"))
            ZCol = Tbl.Columns.Add("D" & YrCtr.ToString, Type.GetType("System.Decimal"))
            ZCol = Tbl.Columns.Add("R" & YrCtr.ToString, Type.GetType("System.Decimal"))
        Next
        ZYrCol1 = dtZ.Columns.Count - 1

        Tbl = Nothing

        If bw.CancellationPending Then Exit Sub
        ' Template lines are sorted by LineOrder and copied with ToTable, so dtZ rows are added in
        ' report order.
        RepTemplateLines.LoadRepTemplateLines(OwnerViewerControl.RepTempID)
        RepTemplateLines.dtRepTemplateLines.DefaultView.Sort = "LineOrder"
        dtTmp = RepTemplateLines.dtRepTemplateLines.DefaultView.ToTable

        ' Rows are created only for these three report types; any other type leaves dtZ with
        ' columns but no rows, so ProcessDtZ has nothing to fill.
        Select Case OwnerViewerControl.RepViewType
            Case ReportType.BalanceSheet, ReportType.DetailedIncomeStatement, ReportType.DetailedCashFlow
                For Each ID In dtTmp.Rows
                    row = dtZ.NewRow()
                    row("RepID") = ID("RepTemplateID")
                    row("LineID") = ID("LineAutoID")
                    row("FSI") = Trim(ID("FSI").ToString)
                    row("UserLineID") = Trim(ID("UserLineID").ToString)
                    row("LineName1") = Trim(ID("Description1").ToString)
                    row("LineName2") = Trim(ID("Description2").ToString)
                    row("Level") = ID("Level")
                    row("Order") = ID("LineOrder")
                    row("ParentID") = ID("ParentLineID")
                    row("LineType") = ID("LineType")
                    row("Subtract") = ID("Subtract")
                    row("Reverse") = ID("Reverse")
                    row("Hidden") = ID("Hidden")
                    row("LineFunction") = ID("LineFunction")
                    row("ThrLow1") = ID("ThrLow1")
                    row("ThrLow2") = ID("ThrLow2")
                    row("ThrHigh1") = ID("ThrHigh1")
                    row("ThrHigh2") = ID("ThrHigh2")
                    row("ThrIsAmount") = ID("ThrIsAmount")
                    row("LineColour") = ID("LineColour")
                    row("LineStyle") = ID("LineStyle")
                    row("StatusCode") = ID("StatusCode")

                    dtZ.Rows.Add(row)
                Next
        End Select

        RepTemplateLines = Nothing
        dtTmp = Nothing

        If bw.CancellationPending Then Exit Sub
        ' Indentation is prefixed after all rows exist, using each line's Level.
        For Each row In dtZ.Rows
            strIndent = RepViewerCommon.IndentStr(CByte(row("Level")))
            row("LineName1") = strIndent & row("LineName1").ToString
            row("LineName2") = strIndent & row("LineName2").ToString
        Next

    End Sub


    ''' <summary>
    ''' Fills the value columns of every dtZ row from the rows in EngineA.dtX and EngineB.dtX with
    ''' the same LineID. It rebuilds strPer exactly as PrepareDtZ did, because engine columns are
    ''' named by that bare string and dtZ columns by that string with a letter prefix.
    ''' </summary>
    Private Sub ProcessDtZ()
        Dim rA, rB, row As DataRow
        Dim MQ As Byte
        Dim CalYr As Integer, CalMQ As Byte
        Dim iYr As Integer
        If bw.CancellationPending Then Exit Sub

        For Each row In dtZ.Rows
            rA = EngineA.dtX.Rows.Find(row("LineID"))
            rB = EngineB.dtX.Rows.Find(row("LineID"))

            For iYr = OwnerViewerControl.GridFromFinYr To OwnerViewerControl.GridToFinYr
                For MQ = 1 To Args.PeriodMQMax
                    CalYr = ToCalYr(iYr, MQ, Args.PeriodType, Args.PeriodMQEnd)
                    CalMQ = ToCalMQ(MQ, Args.PeriodType, Args.PeriodMQEnd)
                    strPer = CStr(CalYr) & Args.PeriodType & Right("0" & CStr(CalMQ), Len(Format(Args.PeriodMQMax, "")))
                    row("A" & strPer) = rA(strPer)
                    row("B" & strPer) = rB(strPer)
                    ' Example: A 120 and B 100 give D 20.
                    row("D" & strPer) = CDec(row("A" & strPer)) - CDec(row("B" & strPer))
                    ' Continuing the example, R is 20 / 100 = 0.2; when B is 0, R is set to 0
                    ' instead of dividing.
                    If CDec(row("B" & strPer)) <> 0 Then
                        row("R" & strPer) = CDec(row("D" & strPer)) / CDec(row("B" & strPer))
                    Else
                        row("R" & strPer) = 0
                    End If
                Next
                ' Year totals are copied from the engines' columns named by the financial year,
                ' not summed from the period columns here.
                row("A" & iYr.ToString) = rA(iYr.ToString)
                row("B" & iYr.ToString) = rB(iYr.ToString)
                row("D" & iYr.ToString) = CDec(row("A" & iYr.ToString)) - CDec(row("B" & iYr.ToString))
                If CDec(row("B" & iYr.ToString)) <> 0 Then
                    row("R" & iYr.ToString) = CDec(row("D" & iYr.ToString)) / CDec(row("B" & iYr.ToString))
                Else
                    row("R" & iYr.ToString) = 0
                End If
            Next
            ' Cancellation is checked once per line, so later rows keep empty value columns and
            ' Refresh then returns False.
            If bw.CancellationPending Then Exit For
        Next

    End Sub

End Class
