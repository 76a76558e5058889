''' <summary>
''' Application-wide state and request flags. The flags are Boolean because TransactionsManager is
''' Option Strict On; it polls the ExecRqTr* requests on its timer and clears each one it takes.
''' </summary>
Module ServiceGlobalVariables

    ''' <summary>
    ''' The member names are shown to the user in the main window title.
    ''' </summary>
    Public Enum AppEditionEnum
        NotSet
        FREE
        Standard
        Enterprise
    End Enum

    'Licence (set by LicEvaluator and RegistrationForm)
    Public AppEdition As AppEditionEnum = AppEditionEnum.NotSet
    Public AppLicVersion As Byte = 0
    Public AppLicSerialNum As Byte = 0

    'Application state
    Public ProjectDbLoaded As Boolean = False   'set by AppFrame.AppStart once the project data is loaded
    Public AppStarted As Boolean = False
    Public AppTerminating As Boolean = False
    Public AppRestarting As Boolean = False
    Public AppSwitchingDb As Boolean = False
    Public AppInEditMode As Boolean = False
    Public RepViewerFormIsLoaded As Boolean = False
    Public ActualsFormIsLoaded As Boolean = False
    Public TrManIsBusy As Boolean = False

    'Requests to the TransactionsManager
    Public ExecRqTrClearAll As Boolean = False
    Public ExecRqTrRecalcAll As Boolean = False
    Public ExecRqTrActuals As Boolean = False
    Public ExecRqTrScanAll As Boolean = False
    Public ExecRqTrYearClose As Boolean = False
    Public ExecRqViewsRecalcAll As Boolean = False
    Public ExecRqViewsResetAll As Boolean = False

End Module
