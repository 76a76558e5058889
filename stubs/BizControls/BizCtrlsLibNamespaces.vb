' Stand-in for the BizControls control library (assembly BizCtrlsLib): the namespaces of BizCtrlsLib
' that the program imports. Nothing of them is used; each namespace only needs one public type to exist.

Namespace BizCtrlsLib
    ''' <summary>Marks the namespace BizCtrlsLib of the stand-in.</summary>
    Public NotInheritable Class BizCtrlsLibNamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace BizCtrlsLib.ToolStripCustomControls
    ''' <summary>Marks the namespace BizCtrlsLib.ToolStripCustomControls of the stand-in.</summary>
    Public NotInheritable Class ToolStripCustomControlsNamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace BizCtrlsLib.DataTypes
    ''' <summary>Marks the namespace BizCtrlsLib.DataTypes of the stand-in.</summary>
    Public NotInheritable Class DataTypesNamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace BizCtrlsLib.CommonFunctions
    ''' <summary>Marks the namespace BizCtrlsLib.CommonFunctions of the stand-in.</summary>
    Public NotInheritable Class CommonFunctionsNamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace BizCtrlsLib.BizGrid
    ''' <summary>Marks the namespace BizCtrlsLib.BizGrid of the stand-in.</summary>
    Public NotInheritable Class BizGridNamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace

Namespace BizCtrlsLib.ADODBConnection
    ''' <summary>Marks the namespace BizCtrlsLib.ADODBConnection of the stand-in.</summary>
    Public NotInheritable Class ADODBConnectionNamespaceMarker
        Private Sub New()
        End Sub
    End Class
End Namespace
