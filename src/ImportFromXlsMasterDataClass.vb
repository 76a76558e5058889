''' <summary>
''' Copies the rows of the engine's flat preview table into the master-data table of the module the
''' engine names, checking each value on the way. The constructor binds dtPreview to the engine's
''' preview and dt to the table of a newly created Accounts, Centres or Scenarios object.
''' FromFlatPreviewToDt then rebuilds dt row by row and reports every problem through ie.LogIssue.
''' PreFetchMasterData wraps that pass with the engine's progress display.
''' </summary>
Public Class ImportFromXlsMasterDataClass
    Private dtPreview As DataTable
    Private dt As DataTable
    Private ie As ImportFromExcelEngine

    Public Accounts As AccountsClass
    Public Centres As CentresClass
    Public Scenarios As ScenariosClass

    Public Sub New(ByVal Parent As ImportFromExcelEngine)
        ie = Parent
        Me.dtPreview = ie.dtPreview
        ' Only one of the three public objects is created, and for any other module name dt stays
        ' Nothing.
        Select Case ie.ModuleName
            Case "Accounts"
                Me.Accounts = New AccountsClass
                Me.dt = Me.Accounts.dtAccounts
            Case "Centres"
                Me.Centres = New CentresClass
                Me.dt = Me.Centres.dtCentres
            Case "Scenarios"
                Me.Scenarios = New ScenariosClass
                Me.dt = Me.Scenarios.dtScenarios
        End Select
    End Sub


    Public Function PreFetchMasterData() As Boolean
        ie.ShowProgressInfo(True, 0, 0)
        Dim Result As Boolean = Me.FromFlatPreviewToDt
        ie.ShowProgressInfo(False, 0, 0)
        ' The settings flag is cleared after every pass, whether or not it succeeded.
        ie.SettingsModified = False
        Return Result
    End Function

    Public Function FromFlatPreviewToDt() As Boolean
        Dim r As Integer
        Dim drp As DataRow

        Dim Upper As Integer = ie.TableFields.GetUpperBound(0)
        Dim Field As String = ""
        Dim Header As String = ""

        Dim RowsNr As Integer = Me.dtPreview.Rows.Count
        ' Rows from an earlier pass are dropped, so each call rebuilds dt from the whole preview.
        Me.dt.Rows.Clear()
        Try
            For Each drw As DataRow In dtPreview.Rows
                r = Me.dtPreview.Rows.IndexOf(drw)
                drp = Me.dt.NewRow
                ' TableFields and TableHeaders act as parallel arrays: entry i maps a dt column to
                ' a preview header, and both are walked up to the bound of TableFields.
                For i As Integer = 0 To Upper
                    Field = ie.TableFields(i)
                    Header = ie.TableHeaders(i)
                    If Me.dtPreview.Columns.Contains(Header) Then
                        If Me.dt.Columns(Field).DataType.Name = "String" Then
                            If Not IsDBNull(drw(Header)) Then
                                ' An over-long text is cut in the preview row itself and logged
                                ' with severity "E": a 14-character value for a column with
                                ' MaxLength 10 keeps its first 10 characters.
                                If Len(CStr(drw(Header))) > Me.dt.Columns(Field).MaxLength Then
                                    drw(Header) = Left(drw(Header), Me.dt.Columns(Field).MaxLength)
                                    ie.LogIssue("ValueTruncated", "E", r, Header, "")
                                End If
                            End If
                        End If
                    End If
                    'Check specific Field constraints
                    Select Case Field
                        Case "AccountType"
                            If IsDBNull(drw(Header)) Then
                                ie.LogIssue("AcctTypeNotValid", "E", r, Header, "")
                            Else
                                ' Only the first character counts, upper-cased, so "asset" becomes
                                ' "A" in both the preview and the new row.
                                Dim AcctType As String = Left(drw(Header), 1).ToUpper
                                Select Case AcctType
                                    Case "A", "L", "I", "E", "C"
                                        drw(Header) = AcctType
                                        drp(Field) = AcctType
                                    Case Else
                                        ie.LogIssue("AcctTypeNotValid", "E", r, Header, "")
                                End Select
                            End If
                        Case "AccountID", "CentreID", "ScenarioID"
                            'ID field is required
                            If Me.dtPreview.Columns.Contains(Header) Then
                                If IsDBNull(drw(Header)) Then
                                    ie.LogIssue("ReqValueNull", "E", r, Header, "")
                                ElseIf CStr(drw(Header)) = "" Then
                                    ie.LogIssue("ReqValueNull", "E", r, Header, "")
                                Else
                                    drp(Field) = drw(Header)
                                End If
                            End If
                        Case Else
                            If Me.dtPreview.Columns.Contains(Header) Then
                                'Check field obligation
                                If IsDBNull(drw(Header)) Then
                                    ' An empty optional field is skipped silently and keeps the
                                    ' new row's default.
                                    If ie.TableFieldOblig(i) Then ie.LogIssue("ReqValueNull", "E", r, Header, "")
                                ElseIf CStr(drw(Header)) = "" Then
                                    If ie.TableFieldOblig(i) Then ie.LogIssue("ReqValueNull", "E", r, Header, "")
                                Else
                                    drp(Field) = drw(Header)
                                End If
                            End If
                    End Select
                Next
                'Finally check the temp row in that datatable is unique then add it, otherwise report issue
                If ie.RowHasUniqueKey(drp, Me.dt) Then
                    Me.dt.Rows.Add(drp)
                Else
                    ie.LogIssue("KeyNotUnique", "E", r, "", "")
                End If
                ie.ShowProgressInfo(True, r, RowsNr)
            Next
        Catch ex1 As ConstraintException
            ie.LogIssue("KeyNotUnique", "E", r, "", "")
        Catch ex3 As ArgumentException
            ' A DataRow raises ArgumentException, for example, when a string longer than a
            ' column's MaxLength is assigned.
            ie.LogIssue("ValueTooLong", "E", r, Header, "")
        Catch ex4 As Exception
            ie.LogIssue("Unknown", "E", r, Header, "")
        End Try
        ' The "Ready" entry uses row -1 because it refers to no single row.
        If ie.ErrorsFound Then Return False Else ie.LogIssue("Ready", "V", -1, "", "")

        Return True
    End Function

End Class
