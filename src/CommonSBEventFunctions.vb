Imports System.Deployment.Application


''' <summary>
''' Holds a snapshot of the user settings, resource strings and master data tables as plain fields,
''' so the whole set can be handed over as one object. The tables are references to the
''' ServiceMasterData tables, not copies.
''' </summary>
Public Class TrBwArgsClass

    Public DoTrClearAll As Boolean
    Public DoTrActuals As Boolean
    Public DoTrScanAll As Boolean
    Public DoTrYearClose As Boolean
    Public DoViewsResetAll As Boolean
    Public DoViewsRecalcAll As Boolean

    Public ProcessChangedEntries As Boolean

    Public xlSyncListChanged As Boolean
    Public dtAccounts As MainStorageDataSet.AccountsDataTable
    Public dtCentres As MainStorageDataSet.CostCentresDataTable
    Public dtScenarios As MainStorageDataSet.ScenariosDataTable
    Public dtRepTemplates As MainStorageDataSet.RepTemplatesDataTable
    Public dtLibraryPlans As LibraryDataSet.LibraryPlansDataTable
    Public dtLiveScanModels As MainStorageDataSet.LiveScanModelsDataTable

    Public PeriodCloseActNetCashBS As String
    Public PeriodCloseActNetCashCF As String
    Public PeriodCloseActNetProfitBS As String
    Public PeriodCloseActNetProfitIS As String
    Public PeriodCloseActPriorProfitBS As String
    Public PeriodCloseYNTransferProfit As Boolean
    Public PeriodMQEnd As Byte
    Public PeriodMQMax As Byte
    Public PeriodMQPlan As Byte
    Public PeriodsMaxCount As Byte
    Public PeriodType As String
    Public PeriodYearEnd As Int32
    Public PeriodYearPlan As Int32
    Public PeriodYearStart As Int32
    Public UseModuleActuals As Boolean
    Public UseModulePeriodClose As Boolean
    Public UseModuleScanner As Boolean
    Public UseStructureAccounts As Boolean
    Public UseStructureCostCentres As Boolean
    Public UseStructureProjects As Boolean
    Public UseStructureScenarios As Boolean

    Public OptionsScannerWbkHeaderIDs As String
    Public OptionsScannerWbkHeadersCustom As String
    Public OptionsScannerWbkTag As String
    Public OptionsScannerWbkHeaders As String
    Public ServiceScannerErrorTxt As String

    Public CurrencyInternalMultiple As Int32
    Public CurrencyPresentationMultiple As Int32
    Public CurrencyExchangeRate As Double

    Public Sub New()
        ResetArgs()
    End Sub
    ''' <summary>
    ''' The values are read when this runs. Later changes to My.Settings are not seen until
    ''' ResetArgs is called again.
    ''' </summary>
    Public Sub ResetArgs()

        'set global user related settings
        dtAccounts = ServiceMasterData.dtAccounts
        dtCentres = ServiceMasterData.dtCentres
        dtScenarios = ServiceMasterData.dtScenarios
        dtRepTemplates = ServiceMasterData.dtRepTemplates
        dtLibraryPlans = ServiceMasterData.dtLibraryPlans
        dtLiveScanModels = ServiceMasterData.dtLiveScanModels

        With My.Settings
            PeriodCloseActNetCashBS = .p_PeriodCloseActNetCashBS
            PeriodCloseActNetCashCF = .p_PeriodCloseActNetCashCF
            PeriodCloseActNetProfitBS = .p_PeriodCloseActNetProfitBS
            PeriodCloseActNetProfitIS = .p_PeriodCloseActNetProfitIS
            PeriodCloseActPriorProfitBS = .p_PeriodCloseActPriorProfitBS
            PeriodCloseYNTransferProfit = .p_PeriodCloseYNTransferProfit
        End With

        With My.Settings
            PeriodMQEnd = .p_PeriodMQEnd
            PeriodMQMax = .p_PeriodMQMax
            PeriodMQPlan = .p_PeriodMQPlan
            PeriodsMaxCount = .PeriodsMaxCount
            PeriodType = .p_PeriodType
            PeriodYearEnd = .p_PeriodYearEnd
            PeriodYearPlan = .p_PeriodYearPlan
            PeriodYearStart = .p_PeriodYearStart

        End With

        With My.Settings
            UseModuleActuals = .p_UseModuleActuals
            UseModulePeriodClose = .p_UseModulePeriodClose
            UseModuleScanner = .p_UseModuleScanner
            UseStructureAccounts = .p_UseStructureAccounts
            UseStructureCostCentres = .p_UseStructureCostCentres
            UseStructureProjects = .p_UseStructureProjects
            UseStructureScenarios = .p_UseStructureScenarios
        End With

        OptionsScannerWbkHeaderIDs = My.Settings.OptionsScannerWbkHeaderIDs
        OptionsScannerWbkHeadersCustom = My.Settings.p_OptionsScannerWbkHeadersCustom
        OptionsScannerWbkTag = My.Settings.p_OptionsScannerWbkTag
        OptionsScannerWbkHeaders = My.Resources.OptionsScannerWbkHeaders
        ServiceScannerErrorTxt = My.Resources.ServiceScannerErrorTxt

        CurrencyInternalMultiple = My.Settings.p_CurrencyInternalMultiple
        CurrencyPresentationMultiple = My.Settings.p_CurrencyPresentationMultiple
        CurrencyExchangeRate = My.Settings.p_CurrencyExchangeRate

    End Sub

End Class

Module CommonFunctions

#Region " PERIODS " '--------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Packs a period string such as "2010Q2" or "2010M11" into year + MQ/100, giving 2010.02 or
    ''' 2010.11. The character at position 5 is taken as the separator, so the year must be exactly
    ''' four digits.
    ''' </summary>
    Public Function ToPerDec(ByVal PeriodStr As String) As Decimal

        Dim FieldArray() As String
        Dim PerSeparator As Char = Mid(PeriodStr, 5, 1)
        FieldArray = PeriodStr.Split(PerSeparator)

        Dim Yr As Integer
        Dim MQ As Byte

        Yr = Val(FieldArray(0))
        MQ = Val(FieldArray(1))

        ToPerDec = Yr + (MQ / 100)

    End Function

    ''' <summary>
    ''' Inverse of ToPerDec. 2010.02 gives "2010Q2" for quarters, or "2010M02" for months, where the
    ''' MQ part is padded to two digits.
    ''' </summary>
    Public Function ToPerStr(ByVal PeriodDec As Decimal, Optional ByVal MQType As String = "") As String

        Dim YrPart As Integer
        Dim MQPart As Byte
        Dim MQLen As Byte

        If MQType = "" Then MQType = My.Settings.p_PeriodType

        If MQType = "M" Then MQLen = 2 Else MQLen = 1

        YrPart = Int(PeriodDec)
        MQPart = (PeriodDec - YrPart) * 100

        ToPerStr = YrPart & MQType & Right("0" & MQPart.ToString, MQLen)

    End Function

    ''' <summary>
    ''' The pad width is the digit count of p_PeriodMQMax. A maximum of 12 gives "2010M03"; a
    ''' maximum of 4 gives "2010Q3".
    ''' </summary>
    Public Function ToPerStr(ByVal CalYr As Int32, ByVal CalMQ As Byte) As String

        ToPerStr = CalYr & My.Settings.p_PeriodType & Right("0" & CalMQ, Len(Format(My.Settings.p_PeriodMQMax, "")))

    End Function

    ''' <summary>
    ''' A financial year takes the number of the calendar year in which it ends. Passing MQEnd = 0
    ''' always means "use p_PeriodMQEnd", so zero cannot be given explicitly. MQEnd = 4 for
    ''' quarters, or 12 for months, maps every period onto itself.
    ''' </summary>
    Public Function ToCalYr(ByVal AccYr As Int32, ByVal AccMQ As Byte, Optional ByVal MQType As String = "", Optional ByVal MQEnd As Byte = 0) As Int32

        'Param: MQEnd -expects the difference between the CALENDAR YEAR END as the numerical number of the Calendar Quarter/Month - minus the 'Ending' Fin.Year quarter/month (expressed as a number). Thus for an Sep/Apr Fin.Year (Calendar Quarter Q3; Financial Quarter Q2), the value of MQEnd = 1

        Dim CalMQMax As Byte
        Dim AccMQMin As Int32

        If MQType = "" Then MQType = My.Settings.p_PeriodType
        If MQEnd = 0 Then MQEnd = My.Settings.p_PeriodMQEnd
        If MQType = "M" Then CalMQMax = 12 Else CalMQMax = 4

        ' Quarters with MQEnd = 1 give AccMQMin = 3. Financial Q1 to Q3 fall in the previous
        ' calendar year and Q4 in the same one, so financial 2011Q1 is calendar 2010.
        AccMQMin = CalMQMax - MQEnd

        If (AccMQ - AccMQMin) < 1 Then
            ToCalYr = AccYr - 1
        Else
            ToCalYr = AccYr
        End If

    End Function

    ''' <summary>
    ''' Quarters with MQEnd = 1 map financial Q1, Q2, Q3, Q4 to calendar Q2, Q3, Q4, Q1. Results
    ''' below 1 wrap by adding CalMQMax.
    ''' </summary>
    Public Function ToCalMQ(ByVal AccMQ As Byte, Optional ByVal MQType As String = "", Optional ByVal MQEnd As Byte = 0) As Byte

        '...Param: MQEnd -expects the difference between the CALENDAR YEAR END as the numerical number of the Calendar Quarter/Month - minus the 'Ending' Fin.Year quarter/month (expressed as a number). Thus for an Sep/Apr Fin.Year (Calendar Quarter Q3; Financial Quarter Q2), the value of MQEnd = 1
        '...Var: CalMQMax - the numerical number of MQs in a year = 4 (quarters in a year) [or] 12 (months in a year)
        '...Var returned: ToCalMQ = the integer number of the equivalent MQ in the calendar year

        Dim AccMQMin As SByte
        Dim CalMQMax As Byte
        Dim FinMQMins As SByte

        If MQType = "" Then MQType = My.Settings.p_PeriodType
        If MQEnd = 0 Then MQEnd = My.Settings.p_PeriodMQEnd
        If MQType = "M" Then CalMQMax = 12 Else CalMQMax = 4

        ' SByte is used because AccMQ - FinMQMins goes negative before the wrap. With AccMQ 1 and
        ' FinMQMins 3 it is -2, which becomes calendar Q2.
        FinMQMins = CalMQMax - MQEnd
        AccMQMin = AccMQ - FinMQMins
        If AccMQMin < 1 Then
            ToCalMQ = AccMQMin + CalMQMax
        Else
            ToCalMQ = AccMQMin
        End If

    End Function

    ''' <summary>
    ''' Inverse of ToCalYr and ToCalMQ. Quarters with MQEnd = 1 put calendar 2010Q2 to 2010Q4 in
    ''' financial year 2011, and 2010Q1 in 2010.
    ''' </summary>
    Public Function ToFinYr(ByVal CalYr As Int32, ByVal CalMQ As Byte, Optional ByVal MQType As String = "", Optional ByVal MQEnd As Byte = 0) As Int32

        '...Param: MQEnd -expects the difference between the FINANCIAL YEAR END as the numerical number of the Calendar Quarter/Month - minus the 'Ending' Fin.Year quarter/month (expressed as a number). Thus for an SepApr Fin.Year (Calendar Quarter Q3; Financial Quarter Q2), the value of MQEnd = 1
        '...Var: CalMQMax - the number of MQs in a year = 4 (quarters) [or] 12 (months)

        Dim CalMQMax As Byte
        Dim CalMQMins As SByte

        If MQType = "" Then MQType = My.Settings.p_PeriodType
        If MQEnd = 0 Then MQEnd = My.Settings.p_PeriodMQEnd
        If MQType = "M" Then CalMQMax = 12 Else CalMQMax = 4

        ' Any calendar MQ whose shifted value passes CalMQMax belongs to the next financial year.
        CalMQMins = CalMQMax - MQEnd

        If CalMQ + CalMQMins > CalMQMax Then
            ToFinYr = CalYr + 1
        Else
            ToFinYr = CalYr
        End If

    End Function

    ''' <summary>
    ''' Here the letter in the period string, not p_PeriodType, decides whether the period is months
    ''' ("M") or quarters. The year must be four digits so the separator sits at position 5.
    ''' </summary>
    Public Function ToFinYr(ByVal PeriodStr As String, Optional ByVal MQEnd As Byte = 0) As UInt32

        '...String param SHOULD BE PASSED IN THE FORMAT OF: "2010Q2" and default MATCHES the default period type
        '...Param: MQEnd -expects the difference between the CALENDAR YEAR END as the numerical number of the Calendar Quarter/Month - minus the 'Ending' Fin.Year quarter/month (expressed as a number). Thus for an Sep/Apr Fin.Year (Calendar Quarter Q3; Financial Quarter Q2), the value of MQEnd = 1
        '...Var: CalMQMax - the numerical number of MQs in a year = 4 (quarters in a year) [or] 12 (months in a year)

        If MQEnd = 0 Then MQEnd = My.Settings.p_PeriodMQEnd

        Dim FieldArray() As String
        Dim PerSeparator As Char = Mid(PeriodStr, 5, 1)
        FieldArray = PeriodStr.Split(PerSeparator)

        Dim CalYr As Int32
        Dim CalMQ As Byte
        Dim CalMQMax As Byte
        Dim FinMQMins As Int32

        CalYr = Val(FieldArray(0))
        CalMQ = Val(FieldArray(1))

        ' Any separator other than "M" is treated as quarters.
        If PerSeparator = "M" Then CalMQMax = 12 Else CalMQMax = 4

        FinMQMins = CalMQMax - MQEnd

        If CalMQ + FinMQMins > CalMQMax Then
            ToFinYr = CalYr + 1
        Else
            ToFinYr = CalYr
        End If

    End Function

    ''' <summary>
    ''' Reads the MQ from position 6 onward, so "2010Q2" and "2010M02" both work. With quarters and
    ''' MQEnd = 1, calendar Q2 becomes 2 + 3 = 5, which wraps to financial Q1.
    ''' </summary>
    Public Function ToFinMQ(ByVal PeriodStr As String, Optional ByVal MQEnd As Byte = 0) As Byte

        '...String param SHOULD BE PASSED IN THE FORMAT OF: "2010Q2" and default MATCHES the default period type
        '...Param: MQEnd -expects the difference between the CALENDAR YEAR END as the numerical number of the Calendar Quarter/Month - minus the 'Ending' Fin.Year quarter/month (expressed as a number). Thus for an Sep/Apr Fin.Year (Calendar Quarter Q3; Financial Quarter Q2), the value of MQEnd = 1
        '...Var: CalMQMax - the numerical number of MQs in a year = 4 (quarters in a year) [or] 12 (months in a year)
        '...Var returned: ToFinMQ = the integer number of the equivalent MQ in the financial year

        If MQEnd = 0 Then MQEnd = My.Settings.p_PeriodMQEnd

        Dim PerSeparator As Char = Mid(PeriodStr, 5, 1)
        Dim CalMQ As Byte = Val(Mid(PeriodStr, 6))

        Dim CalMQMax As Byte

        If PerSeparator = "M" Then CalMQMax = 12 Else CalMQMax = 4
        Dim FinMQMins As SByte = CalMQMax - MQEnd

        Dim FinMQ As SByte = CalMQ + FinMQMins

        If FinMQ > CalMQMax Then            'when Q/M > the last FinQ/M -> then wrap into the next Fin.Year
            ToFinMQ = FinMQ - CalMQMax
        Else
            ToFinMQ = FinMQ
        End If

    End Function

    ''' <summary>Hands a file or web address to its shell-associated program; under Mono, which
    ''' starts no document itself, to xdg-open.</summary>
    Private Sub ShellOpen(ByVal Target As String)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Process.Start("xdg-open", """" & Target.Replace("\", "/") & """") Else Process.Start(Target)
    End Sub

    ''' <summary>
    ''' Opens the file with its shell-associated program. Any exception is swallowed and reported
    ''' only as False.
    ''' </summary>
    Public Function OpenExcelProcess(ByVal FilePath As String) As Boolean

        Try
            ShellOpen(FilePath)
            OpenExcelProcess = True
        Catch
            OpenExcelProcess = False
        End Try

    End Function

    ''' <summary>
    ''' The Sheet argument is not passed to Process.Start; only the file is opened.
    ''' </summary>
    Public Function OpenExcelProcess(ByVal FilePath As String, ByVal Sheet As String) As Boolean

        Try
            ShellOpen(FilePath)
            OpenExcelProcess = True
        Catch
            OpenExcelProcess = False
        End Try

    End Function

    Public Function OpenNotepadProcess(ByVal FilePath As String) As Boolean

        Try
            Process.Start(FilePath)

            OpenNotepadProcess = True
        Catch
            OpenNotepadProcess = False
        End Try

    End Function

    Public Function OpenWebPageProcess(ByVal URL As String) As Boolean

        Try
            ShellOpen(URL)

            OpenWebPageProcess = True
        Catch
            OpenWebPageProcess = False
        End Try

    End Function

    Public Function OpenFolderProcess(ByVal FolderPath As String) As Boolean

        Try
            Process.Start("explorer.exe", FolderPath)

            OpenFolderProcess = True
        Catch
            OpenFolderProcess = False
        End Try

    End Function

    ''' <summary>
    ''' If either PlanYr or PlanMQ is 0, both are replaced by the settings values. Only periods
    ''' strictly before the plan period count as historic; the plan period itself returns False.
    ''' </summary>
    Public Function PeriodIsHistoric(ByVal CalYr As Integer, ByVal CalMQ As Byte, Optional ByVal PlanYr As Integer = 0, Optional ByVal PlanMQ As Byte = 0) As Boolean

        '...The function checks if the entered calendar dates are less than the (Last Plan Calendar Year/MQ)

        If PlanYr = 0 Or PlanMQ = 0 Then
            PlanYr = My.Settings.p_PeriodYearPlan
            PlanMQ = My.Settings.p_PeriodMQPlan
        End If

        If CalYr < PlanYr Then
            Return True
        ElseIf CalYr = PlanYr And CalMQ < PlanMQ Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region


#Region " WORKING WITH STRINGS "

    Public Function ToYesNoStr(ByVal YN As Boolean) As String

        If YN = True Then Return "Yes" Else Return "No"

    End Function

    ''' <summary>
    ''' True when strYN is a case-insensitive part of "YES", so "y", "Ye" and "yes" are True but
    ''' "Yes please" is False.
    ''' </summary>
    Public Function ToBoolean(ByVal strYN As String) As Boolean

        Dim Head As Integer = 0
        Head = InStr("YES", strYN, CompareMethod.Text)

        ' The empty check is needed because InStr reports a match (1) for an empty search string.
        ' An empty value or Nothing returns False.
        If strYN <> "" And strYN <> Nothing And Head > 0 Then
            Return True

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' ValidStr must hold at least six ";"-separated fields: min length; max length; then four 0/1
    ''' flags. Fewer fields throw on the array index. Controls other than TextBox or ComboBox always
    ''' pass.
    ''' </summary>
    Public Function EntryValid(ByRef TestedObj As Object, ByVal ValidStr As String) As Boolean
        'EXAMPLE FORMAT:"0;0;0;0;0;0"

        Dim ArrStr() As String
        Dim ArrMinLen As Int32
        Dim ArrMaxLen As Int32
        Dim YN_ObligatoryField As Boolean
        Dim YN_AllowSpacesInStr As Boolean
        Dim YN_AllowSpecialChars As Boolean
        Dim YN_AllowNumClass As Boolean
        Dim p As Integer

        EntryValid = True   'default value is TRUE (ie entry is OK) - fn returns 'FALSE' if fieldvalue is invalid

        If Not (TypeOf TestedObj Is TextBox Or TypeOf TestedObj Is ComboBox) Then
            'if it is NOT (Textbox or Combobox) - exit the sub
            Exit Function
        End If

        ArrStr = ValidStr.Split(";")  'split the ValidStr into an array along it's semicolons "0;0;0;0"
        ArrMinLen = Val(ArrStr(0))
        ArrMaxLen = Val(ArrStr(1))
        ' Go by the checks below, not the variable names. The third field, when 0, rejects spaces.
        ' The fourth, when 0, rejects semicolons. The fifth, when 0, allows only letters, digits
        ' and -_()[]. The sixth, when 0, rejects text that starts with a digit.
        YN_ObligatoryField = (Val(ArrStr(2)) <> 0)
        YN_AllowSpacesInStr = (Val(ArrStr(3)) <> 0)
        YN_AllowSpecialChars = (Val(ArrStr(4)) <> 0)
        YN_AllowNumClass = (Val(ArrStr(5)) <> 0)

        'check the length of the Text element
        If Len(TestedObj.Text) < ArrMinLen Then
            EntryValid = False
        End If
        If Len(TestedObj.Text) > ArrMaxLen Then
            EntryValid = False
        End If
        'if the element contains spaces
        If Not (YN_ObligatoryField) And InStr(1, TestedObj.Text, " ") > 0 Then
            EntryValid = False
        End If
        'if the element contains semicolons
        If Not (YN_AllowSpacesInStr) And InStr(1, TestedObj.Text, ";") > 0 Then
            EntryValid = False
        End If

        'check if the fieldvalue contains any 'special' characters
        If Not (YN_AllowSpecialChars) Then
            ' Spaces and semicolons are not in the allowed set, so a fifth field of 0 rejects them
            ' whatever the third and fourth fields say.
            For p = 1 To Len(TestedObj.Text)
                If InStr(1, "abcdefghijklmnopqrstuvwxyz-_0123456789()[]", Mid(TestedObj.Text, p, 1), CompareMethod.Text) = 0 Then
                    EntryValid = False
                    Exit For
                End If
            Next
        End If
        If Not (YN_AllowNumClass) And IsNumeric(Left(TestedObj.Text, 1)) Then EntryValid = False

        ' All checks run first, so the user sees one message however many rules failed. The text
        ' is selected and focus returned so the user can correct it in place.
        If EntryValid = False Then
            TestedObj.SelectAll()
            MsgBox(My.Resources.AllFormsMsgValidationError, MsgBoxStyle.Exclamation, My.Application.Info.Title) 'error message (ie if enterd value fails validation)
            TestedObj.Focus()
        End If

    End Function

    ''' <summary>
    ''' Stops at the first failed rule (too short, too long, then spaces), so only one message is
    ''' shown.
    ''' </summary>
    Public Function ValidateStr(ByVal txt As String, ByVal minLen As Byte, ByVal maxLen As Byte, ByVal AllowSpaces As Boolean) As Boolean

        Dim returnVal As Boolean = True

        If Len(txt) < minLen Then
            MsgBox(My.Resources.StructureFormMsgFieldObligatory, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            returnVal = False
            Return returnVal
        End If

        If Len(txt) > maxLen Then
            MsgBox(My.Resources.StructureFormMsgFieldTooLong, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            returnVal = False
            Return returnVal
        End If

        If (txt.Contains(" ")) And Not AllowSpaces Then
            MsgBox(My.Resources.StructureFormMsgInvalidChars, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            returnVal = False
            Return returnVal
        End If

        Return returnVal

    End Function

#End Region

#Region "PERCENTAGE-NUMBERS FORMATTING"

    ''' <summary>
    ''' Strips only trailing "%" and spaces: "12.5 %" gives 0.125. Unparseable input or Nothing
    ''' returns 0, which cannot be told apart from a real zero.
    ''' </summary>
    Public Function FromPercent(ByVal PercentStr As String) As Decimal
        Dim PercentSymbols As Char() = New Char() {CChar("%"), CChar(" ")}
        Try
            Return Decimal.Parse(PercentStr.TrimEnd(PercentSymbols)) / 100
        Catch
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' FormatPercent multiplies by 100, so 0.25 gives "25%". Negatives use a minus sign, not
    ''' parentheses, and digits are grouped.
    ''' </summary>
    Public Function ToPercent(ByVal NumberDec As Decimal, Optional ByVal DecPlaces As Byte = 0) As String

        'defaults to 0 decimal points 

        Return FormatPercent(NumberDec, DecPlaces, TriState.True, TriState.False, TriState.True)

    End Function

#End Region

#Region " WORKING WITH FORMS " '--------------------------------------------------------------------------------------------

    ''' <summary>
    ''' Counts open forms by Name. 0 means not open; more than 1 means several instances are open.
    ''' </summary>
    Public Function FormIsLoaded(ByVal FormName As String) As Int32

        Dim formCounter As Int32 = 0
        For Each openForm As Form In Application.OpenForms
            If openForm.Name = FormName Then formCounter += 1
        Next openForm

        Return formCounter  'if  = 1 - then ONLY ONE such form is loaded
        ' = 0 - then the file is NOT LOADED
        ' > 1 - more than one such form open

    End Function

    ''' <summary>
    ''' An empty FolderName falls back to FolderDefName. The token "[MyDocuments]" means the
    ''' Documents folder itself, as an absolute path. CreatedFolderName receives the full path, or
    ''' "" on failure.
    ''' </summary>
    Public Function CreateUserFolder(ByVal FolderName As String, ByVal FolderNameISRelative As Boolean, Optional ByVal FolderDefName As String = "[MyDocuments]", Optional ByVal FolderDefNameISRelative As Boolean = False, Optional ByRef CreatedFolderName As String = "") As Boolean

        'http://forums.msdn.microsoft.com/en-US/vbgeneral/thread/db4a2daf-bff3-4d83-8f67-00014e4690ef

        If FolderName = "" Then
            If FolderDefName = "[MyDocuments]" Then
                FolderName = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                FolderNameISRelative = False
            Else
                FolderName = FolderDefName
                FolderNameISRelative = FolderDefNameISRelative
            End If
        End If

        ' Trailing backslashes, and leading ones of a relative name, are removed so the "\" join
        ' below does not double them. A network path keeps its leading "\\".
        FolderName = FolderName.TrimEnd("\")
        If FolderNameISRelative Then FolderName = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & FolderName.TrimStart("\")

        Try
            CreatedFolderName = FolderName
            If System.IO.Directory.Exists(FolderName) Then 'EXITS the funct if TRUE
                Return True
            End If

            System.IO.Directory.CreateDirectory(FolderName)
            Return True
        Catch ex As Exception
            CreatedFolderName = ""
            MsgBox("Could not create the folder: " & FolderName, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' ClickOnce installs use the deployment data directory; other runs use AppDebugDataDirectory.
    ''' An existing folder counts as success.
    ''' </summary>
    Public Function CreateDataSubFolder(ByVal FolderName As String) As Boolean


        Dim DataFolderName As String

        If ApplicationDeployment.IsNetworkDeployed Then
            DataFolderName = My.Application.Deployment.DataDirectory
        Else
            DataFolderName = My.Settings.AppDebugDataDirectory
        End If


        FolderName = FolderName.Trim("\ ")
        FolderName = DataFolderName & "\" & FolderName

        Try
            If Not System.IO.Directory.Exists(FolderName) Then System.IO.Directory.CreateDirectory(FolderName)
            Return True
        Catch ex As Exception
            MsgBox("Could not create the folder: " & FolderName, MsgBoxStyle.Exclamation, My.Application.Info.Title)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Rows.Find needs a primary key on the Accounts table. A missing account returns the ID or ""
    ''' depending on ReturnSameIfNoSuchAcct. An empty FSI returns the ID only when
    ''' ReturnSameIfFSIUnassigned is set.
    ''' </summary>
    Public Function GetFSI(ByVal AccountID As String, ByVal ReturnSameIfFSIUnassigned As Boolean, Optional ByVal ReturnSameIfNoSuchAcct As Boolean = False) As String

        Dim dtAcct As MainStorageDataSet.AccountsRow

        dtAcct = ServiceMasterData.dtAccounts.Rows.Find(AccountID)

        If dtAcct Is Nothing Then
            If ReturnSameIfNoSuchAcct Then
                Return AccountID
            Else
                Return ""
            End If
        End If

        Dim fsiAcct As String = dtAcct.FSI

        If ReturnSameIfFSIUnassigned And fsiAcct = "" Then
            Return AccountID
        Else
            Return fsiAcct
        End If

    End Function

    ''' <summary>
    ''' Linear scan that returns the first row with a matching ModelAutoID, or Nothing when there is
    ''' none.
    ''' </summary>
    Public Function GetLiveScanModelRow(ByVal ModelId As Long) As MainStorageDataSet.LiveScanModelsRow

        For Each targetRow As MainStorageDataSet.LiveScanModelsRow In ServiceMasterData.dtLiveScanModels.Rows

            If targetRow.ModelAutoID = ModelId Then
                Return targetRow
            End If

        Next

        Return Nothing

    End Function

    ''' <summary>
    ''' Always returns True. The order matters: the terminating flags are set before any form is
    ''' closed, so closing handlers see them.
    ''' </summary>
    Public Function TerminateApp() As Boolean

        '... this code applies to:
        '    ... DBFileNew (both OK and Cancelled); DBFileOpen (both OK and Cancelled)
        '    ... DBFileBackupRestore (both OK and Cancelled)
        '    ... NEW DBFileSetup will (both create and CANCEL LOADING a new file) 
        '       When LOADING the SAMPLE db - it will SET 'DB Loaded' to true and then follow its own procedures

        Dim BlnBwsOpen As Boolean

        Dim BizMessageLoop As New WaitPanel

        ' Run from a modal dialog (New project, Settings), Mono still has the other forms disabled
        ' and ignores Close on a disabled form.
        For Each F As Form In Application.OpenForms : F.Enabled = True : Next
        ServiceGlobalVariables.AppTerminating = True  'this flag will STOP APPLICATION 'CloseQuery()' SUB from being called again

        MainWindow.Text = My.Resources.MainStatusLblAppClosing

        ServiceGlobalVariables.ProjectDbLoaded = False
        If Not ProjectForm Is Nothing Then
            ProjectForm.FullMode(False)    'KILL ANY OPEN SHEETS IN THE 'PROJECT-PLANNER WINDOW'
        End If

        BizMessageLoop.TurnOn(MainWindow)          'ACTIVATE A PROGRESS BAR ON THE APPLICATION
        If Not MainWindow.TrMan Is Nothing Then
            MainWindow.TrMan.EventLockTerminating = True  'STOPS 'TEST-IF-TERMINATING' SUB FROM CONTINUALLY CHECKING FOR FORM CLOSING
        End If

        RepViewerForm.Close()       'terminate the 'target report viewer' 
        ActualsForm.Close()        'terminate the 'actuals entry' box

        'CLOSE THE REPORTINGMANAGER FORM (IF IT IS OPEN)
        RepTemplatesEditor.Close()    'terminate the 'report query manager form' if it is open

        ' There is no timeout. This returns only after both form-loaded flags are cleared.
        ' DoEvents lets the closing forms run their handlers and clear those flags.
        Do
            BlnBwsOpen = False
            If ServiceGlobalVariables.RepViewerFormIsLoaded = True Then BlnBwsOpen = True      'check if the REPVIEWER form is open
            If ServiceGlobalVariables.ActualsFormIsLoaded = True Then BlnBwsOpen = True      'check if the ACTUALS form is open

            System.Threading.Thread.Sleep(100) 'pause for 0.1 second
            System.Windows.Forms.Application.DoEvents()    'let the application do ALL other user functions

        Loop While BlnBwsOpen

        BizMessageLoop.TurnOff()
        ' The flag is cleared again, so a later close request goes through CloseQuery as normal.
        ServiceGlobalVariables.AppTerminating = False
        TerminateApp = True

    End Function

#End Region

    ''' <summary>
    ''' Parses "True|False|true" into one Boolean per "|"-separated field. Each field must read True
    ''' or False after trimming; an empty string or any other text throws FormatException.
    ''' </summary>
    Public Function ToBoolArray(ByVal ArrayStr As String) As Boolean()

        Dim FieldArray() As String
        Dim ReturnArray() As Boolean

        FieldArray = ArrayStr.Split("|"c)

        ReDim ReturnArray(FieldArray.GetUpperBound(0))

        For i As Integer = 0 To FieldArray.GetUpperBound(0)
            ReturnArray(i) = Convert.ToBoolean(Trim(FieldArray(i)))
        Next i

        Return ReturnArray

    End Function

End Module
