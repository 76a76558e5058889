''' <summary>
''' Members number from 0 in the listed order, so reordering them changes their values.
''' </summary>
Public Enum DeskSetupEnum
    Unspecified 'Loading or drawing the Back-Desktop before finishing login. (splash screen shows)
    QuickSearch  'quick or no search
    Tree  'full search
    ParamsNew
    Params
    HideSidePanel
End Enum

Public Enum AppLoadStatusEnum
    CheckForUpdates
    LoadSettings
    LoadMasterData
    RegisterSheets
    StartEngine
End Enum
