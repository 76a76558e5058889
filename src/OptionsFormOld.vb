Imports System.Windows.Forms.ColorDialog
Imports BizCtrlsLib

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class OptionsFormOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Container for the form's non-visual components. It stays Nothing until something assigns it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblColour9 As System.Windows.Forms.Label
    Friend WithEvents lblColour8 As System.Windows.Forms.Label
    Friend WithEvents btnOpenFolder2 As System.Windows.Forms.Button
    Friend WithEvents btnOpenFolder1 As System.Windows.Forms.Button
    ''' <summary>
    ''' This applies to the three folder choices too. They stay exclusive only while they share a
    ''' parent.
    ''' </summary>
    Friend WithEvents rbAskFolder As System.Windows.Forms.RadioButton
    Friend WithEvents rbCustomFolder As System.Windows.Forms.RadioButton
    Friend WithEvents lblDefExcelFolder As System.Windows.Forms.Label
    Friend WithEvents rbCurrentProjectFolder As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxRepVersions As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The two versioning choices, date-time stamp and numbers, must also share a parent to stay
    ''' exclusive.
    ''' </summary>
    Friend WithEvents rbUseDateTimeStamp As System.Windows.Forms.RadioButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal, so convert it explicitly wherever it is stored as an
    ''' Integer. Its Minimum and Maximum bound every value it can return.
    ''' </summary>
    Friend WithEvents numUpDownRepCounter As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbUseNumbers As System.Windows.Forms.RadioButton
    Friend WithEvents tbSubFolder As System.Windows.Forms.TextBox

    Dim StartTabName As String = ""
    Dim AppLang As String = ""
    ''' <summary>
    ''' There are exactly two entries, so index 0 is "en" and index 1 is "pl". Any other index
    ''' throws IndexOutOfRangeException.
    ''' </summary>
    Dim AppLangs As String() = {"en", "pl"}
    ''' <summary>
    ''' The leading backslash means this is meant to be appended to a base folder with no trailing
    ''' separator. For example, "C:\Data" &amp; this gives "C:\Data\BrataVel\Temp".
    ''' Path.Combine treats a path that starts with "\" as rooted and drops the base, so joining
    ''' with it would give "\BrataVel\Temp".
    ''' </summary>
    Const DefUserDataSubFolder As String = "\BrataVel\Temp"
    Dim AppReload As Boolean = False

    ''' <summary>
    ''' These arrays are declared without a size, so they are Nothing until assigned or ReDim'd.
    ''' Indexing them earlier throws NullReferenceException. When HdrId is ReDim'd without Preserve,
    ''' its old contents are lost.
    ''' </summary>
    Dim HdrId() As String
    Dim HdrLocDef() As String
    Dim HdrCustom() As String
    ''' <summary>
    ''' HdrMax starts at 0 until it is set.
    ''' </summary>
    Dim HdrMax As Integer
    ''' <summary>
    ''' Font implements IDisposable and holds an unmanaged GDI handle. Both fields are Nothing until
    ''' assigned, so check them before reading properties such as Name or Size.
    ''' </summary>
    Dim fontUI As Font
    Dim fontGrid As Font

    ''' <summary>
    ''' Every control field above is Nothing until InitializeComponent assigns it. Any setup that
    ''' touches a control must come after this call, or it throws NullReferenceException.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
