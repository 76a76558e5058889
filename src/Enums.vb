''' <summary>
''' Codes stored in FinRepViews.RepViewType (ParamsEngine.RepViewType, UniViewControl.RepViewType).
''' The QuickSearch icons and the view engines use the same numbers: 0 engine X, 1-3 engine Z,
''' 4 engine A (transaction register). Code 2 is not offered in the parameters panel.
''' </summary>
Public Enum RepViewType
    Simple = 0
    Compare = 1
    Dashboard = 3
    CostInvoices = 4
End Enum

''' <summary>
''' Same codes as RepViewType, named as in the report tabs.
''' </summary>
Public NotInheritable Class RepView
    Public Enum ViewTypeEnum
        ViewSimple = RepViewType.Simple
        ViewCompare = RepViewType.Compare
        ViewDshBrd = RepViewType.Dashboard
        ViewAcctBal = RepViewType.CostInvoices
    End Enum
End Class

''' <summary>
''' The report kinds of engine Z (view types 1-3); each gets the template lines.
''' </summary>
Public Enum ReportType
    BalanceSheet = 1
    DetailedIncomeStatement = 2
    DetailedCashFlow = 3
End Enum

''' <summary>
''' The view types as named by the Excel publishing code. Pivot comparison is the Compare view (its
''' A, B, D and R columns follow each other), multi-selection the Dashboard, multi-period the
''' unused code 2; the serial comparison has no view type.
''' </summary>
Public NotInheritable Class DatasetTreeCtrl
    Public Enum RepViewTypeEnum
        RepPivotComparison = RepViewType.Compare
        RepMultiPeriodComparison = 2
        RepMultiselModelComparison = RepViewType.Dashboard
        RepSerialComparisonCondFmt = 5
    End Enum
End Class

''' <summary>
''' FinRepViews.ScenStatus: 0 no scenario filter, 1 the scenario in ScenID.
''' </summary>
Public Enum ScenStatus
    Off = 0
    Selected = 1
End Enum

''' <summary>
''' FinRepViews.CCStatus: 0 all cost centres, 1 the cost centre in CCID.
''' </summary>
Public Enum CCstatus
    Off = 0
    Selected = 1
End Enum

''' <summary>
''' FinRepViews.CCStatus as read by engine A: the same codes as CCstatus.
''' </summary>
Public Enum CCStatusEnum
    CC = CCstatus.Off
    CCSubtract = CCstatus.Selected
End Enum

''' <summary>
''' FinRepViews.ColSetup, the index of the Columns combo: 0 year totals, 1 periods, 2 totals then
''' periods, 3 periods then totals, 4 each year's periods with its total (as the report and its
''' transactions lay out their columns).
''' </summary>
Public NotInheritable Class CommonViewEnums
    Public Enum ColSetupEnum
        Horizontal_Actuals = 0
        Horizontal_Budgets = 1
        Horizontal_ActualsBudgets = 2
        Horizontal_BudgetsActuals = 3
        Horizontal_CombBudgetsActuals = 4
    End Enum
End Class

''' <summary>
''' ColSetup of a new view: periods and totals together.
''' </summary>
Public Enum ColSetupOptions
    BothFunc = CommonViewEnums.ColSetupEnum.Horizontal_CombBudgetsActuals
End Enum

''' <summary>
''' Template line LineStyle codes (as in RepTemplatesEditor): normal, bold, grey, dark blue.
''' </summary>
Public Enum GridFormatting
    NormalStyle = 1
    BoldStyle = 2
    HighlightStyle1 = 3
    HighlightStyle2 = 4
End Enum

''' <summary>
''' Template line LineColour: 0 is no colour, any other value an ARGB colour.
''' </summary>
Public NotInheritable Class RepViewer
    Public Enum LineColourEnum
        None = 0
    End Enum
End Class

''' <summary>
''' Step codes the TransactionsManager worker reports as UserState: 0 clear, 1 actuals,
''' 2 scanner, 3 period close.
''' </summary>
Public Enum wrkActivity
    PeriodClose = 3
End Enum

''' <summary>
''' Transactions.ModuleID of the generating module (1 actuals, 3 scanner, 5 period close).
''' </summary>
Public NotInheritable Class BizEnums
    Public Enum ModuleEnum As Byte
        Scanner = 3
    End Enum
End Class
