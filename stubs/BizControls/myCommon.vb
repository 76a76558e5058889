' Stand-in for the BizControls control library (assembly BizCtrlsLib): myCommon, the library-wide
' settings the program writes at start-up.

Namespace BizControls
    Public NotInheritable Class myCommon
        Private Sub New()
        End Sub

        ''' <summary>The code the program hands to the library at start-up. The stand-in only keeps it.</summary>
        Public Shared BizCtrlsUC As Integer

        ''' <summary>Culture name of the program's UI language (My.Settings.OptionsUILang).</summary>
        Public Shared BizCtrlsUILang As String = ""
    End Class
End Namespace
