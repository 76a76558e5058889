' Keeps two toolbar combo boxes as a from/to year range, bounded by MinFinYr and MaxFinYr from
' settings. Initialize fills the from list, and PopulateCombos rebuilds the to list starting at
' FromFinYr so the end year cannot precede the start. Typing in a focused box sets the shared
' ChangedByUser flag and raises UserChangingValue. Validating then snaps the text to a listed
' year, commits it as the selection and clears the flag, while the selection handlers act only
' while the flag is set. tscbFromFinYr must be assigned before Initialize or any property set.
Option Explicit On
Option Strict On
Imports System.Windows.Forms
Public Class ToolStripComboBoxPeriodRangeHelper
    Public Class UserPeriodEditEventArgs
        Inherits EventArgs
        Public EditedTsi As ToolStripComboBox
        Public Sub New(ByRef tsi As ToolStripComboBox)
            EditedTsi = tsi
        End Sub
    End Class
    Public Class PeriodEditModeStateEventArgs
        Inherits EventArgs
        Public InEditMode As Boolean
        Public Sub New(ByRef editmode As Boolean)
            InEditMode = editmode
        End Sub
    End Class
    ''' <summary>
    ''' Shared by both boxes: set on the first focused keystroke and cleared in Validating, it makes
    ''' the selection handlers ignore changes made from code, such as those from PopulateCombos or
    ''' the property setters.
    ''' </summary>
    Dim ChangedByUser As Boolean = False

    Public WithEvents tscbFromFinYr As ToolStripComboBox
    Public WithEvents tscbToFinYr As ToolStripComboBox
    Public MinFinYr As Integer = My.Settings.p_PeriodYearStart
    Public MaxFinYr As Integer = My.Settings.p_PeriodYearEnd

    ''' <summary>
    ''' Field initializers run in declaration order, so these pick up the settings value already
    ''' stored in MinFinYr.
    ''' </summary>
    Dim b_FromFinYr As Integer = MinFinYr
    Dim b_ToFinYr As Integer = MinFinYr
    Public Property FromFinYr() As Integer
        Get
            Return b_FromFinYr
        End Get
        Set(ByVal value As Integer)
            ' Out-of-range values are clamped (with bounds 2000–2010, 1995 becomes 2000). The
            ' combo is re-synced even when the value is unchanged.
            If value <> b_FromFinYr Then
                If value < MinFinYr Then
                    b_FromFinYr = MinFinYr
                ElseIf value > MaxFinYr Then
                    b_FromFinYr = MaxFinYr
                Else
                    b_FromFinYr = value
                End If
            End If
            tscbFromFinYr.SelectedItem = CStr(b_FromFinYr)
        End Set
    End Property
    Public Property ToFinYr() As Integer
        Get
            Return b_ToFinYr
        End Get
        Set(ByVal value As Integer)
            If value <> b_ToFinYr Then
                ' The lower bound is FromFinYr, not MinFinYr: with FromFinYr 2005, setting 2003
                ' stores 2005.
                If value < FromFinYr Then
                    b_ToFinYr = FromFinYr
                ElseIf value > MaxFinYr Then
                    b_ToFinYr = MaxFinYr
                Else
                    b_ToFinYr = value
                End If
            End If
            tscbToFinYr.SelectedItem = CStr(b_ToFinYr)
        End Set
    End Property

    Event UserChangingValue(ByRef sender As Object, ByRef e As UserPeriodEditEventArgs)
    Event UserChangedValue(ByRef sender As Object, ByRef e As UserPeriodEditEventArgs)
    Event EditModeStateChanged(ByRef sender As Object, ByRef e As PeriodEditModeStateEventArgs)
    Public Sub Initialize()
        PopulateCombos(True)
    End Sub
    ''' <summary>
    ''' Reset rebuilds the from list and selects its first year. The to list is always rebuilt from
    ''' FromFinYr up and keeps its old text if still listed, otherwise takes its first entry. With a
    ''' to text of "2003" and FromFinYr moved to 2005, it becomes "2005". When called while
    ''' ChangedByUser is set, that reselection can pass through the to box's handler and update
    ''' ToFinYr.
    ''' </summary>
    Public Sub PopulateCombos(ByVal Reset As Boolean)
        Dim SelectedItem As String
        Dim Year As Integer
        If Reset Then
            tscbFromFinYr.ComboBox.Items.Clear()
            For Year = MinFinYr To MaxFinYr
                tscbFromFinYr.ComboBox.Items.Add(Year.ToString)
            Next
            tscbFromFinYr.ComboBox.SelectedIndex = 0
        End If
        If Not tscbToFinYr Is Nothing Then
            SelectedItem = tscbToFinYr.ComboBox.Text
            tscbToFinYr.ComboBox.Items.Clear()
            For Year = FromFinYr To MaxFinYr
                tscbToFinYr.ComboBox.Items.Add(Year.ToString)
            Next
            If tscbToFinYr.ComboBox.Items.Contains(SelectedItem) Then
                tscbToFinYr.ComboBox.SelectedItem = SelectedItem
            Else : tscbToFinYr.ComboBox.SelectedIndex = 0
            End If
        End If
    End Sub
    
    Private Sub tscb_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbFromFinYr.GotFocus, tscbToFinYr.GotFocus
        Dim tsi As ToolStripComboBox = CType(sender, ToolStripComboBox)
        RaiseEvent EditModeStateChanged(Me, New PeriodEditModeStateEventArgs(True))
    End Sub
    Private Sub tscb_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbFromFinYr.LostFocus, tscbToFinYr.LostFocus
        Dim tsi As ToolStripComboBox = CType(sender, ToolStripComboBox)
        RaiseEvent EditModeStateChanged(Me, New PeriodEditModeStateEventArgs(False))
    End Sub
    ''' <summary>
    ''' Acts only on a real selection made during a user edit: it stores the clamped year, narrows
    ''' the to list to start there, then notifies listeners.
    ''' </summary>
    Private Sub tscbFromFinYr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbFromFinYr.SelectedIndexChanged
        If tscbFromFinYr.SelectedIndex > -1 Then
            Dim Year As Integer = CInt(tscbFromFinYr.SelectedItem)
            If Year <> FromFinYr AndAlso ChangedByUser Then
                FromFinYr = Year
                PopulateCombos(False)
                RaiseEvent UserChangedValue(Me, New UserPeriodEditEventArgs(tscbFromFinYr))
            End If
        End If
    End Sub
    ''' <summary>
    ''' No repopulation is needed here, because the from list does not depend on the end year.
    ''' </summary>
    Private Sub tscbToFinYr_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbToFinYr.SelectedIndexChanged
        If tscbToFinYr.SelectedIndex > -1 Then
            Dim Year As Integer = CInt(tscbToFinYr.SelectedItem)
            If Year <> ToFinYr AndAlso ChangedByUser Then
                ToFinYr = Year
                RaiseEvent UserChangedValue(Me, New UserPeriodEditEventArgs(tscbToFinYr))
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Drops the last character when the text is not numeric. The assignment raises TextChanged
    ''' again, so "20a" is trimmed to "20". Only a focused box counts as a user edit, and
    ''' UserChangingValue fires once per edit because the flag is already set after that.
    ''' </summary>
    Private Sub tscbFromYr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbFromFinYr.TextChanged
        If Len(tscbFromFinYr.Text) > 0 AndAlso Not IsNumeric(tscbFromFinYr.Text) Then
            tscbFromFinYr.Text = Left(tscbFromFinYr.Text, Len(tscbFromFinYr.Text) - 1)
        End If
        If tscbFromFinYr.Focused Then
            If Not ChangedByUser Then
                ChangedByUser = True
                RaiseEvent UserChangingValue(Me, New UserPeriodEditEventArgs(tscbFromFinYr))
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same filtering and edit detection as the from box.
    ''' </summary>
    Private Sub tscbToYr_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tscbToFinYr.TextChanged
        If Len(tscbToFinYr.Text) > 0 AndAlso Not IsNumeric(tscbToFinYr.Text) Then
            tscbToFinYr.Text = Left(tscbToFinYr.Text, Len(tscbToFinYr.Text) - 1)
        End If
        If tscbToFinYr.Focused Then
            If Not ChangedByUser Then
                ChangedByUser = True
                RaiseEvent UserChangingValue(Me, New UserPeriodEditEventArgs(tscbToFinYr))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Text not in the list falls back to the current FromFinYr, then to the first item, or cancels
    ''' focus loss when the list is empty. With a list of 2000–2010 and FromFinYr 2004, typing
    ''' "1999" restores "2004". The commit must happen before the flag is cleared, or the selection
    ''' handler would ignore it.
    ''' </summary>
    Private Sub tscbFromFinYr_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tscbFromFinYr.Validating
        Dim tsi As ToolStripComboBox = CType(sender, ToolStripComboBox)
        If Not tsi.ComboBox.Items.Contains(tsi.ComboBox.Text) Then
            If tsi.ComboBox.Items.Contains(CStr(FromFinYr)) Then
                tsi.ComboBox.Text = CStr(FromFinYr)
            Else
                If tsi.ComboBox.Items.Count > 0 Then
                    tsi.ComboBox.Text = tsi.ComboBox.Items(0).ToString
                Else : e.Cancel = True
                End If
            End If
        End If
        If ChangedByUser Then
            tsi.SelectedItem = tsi.ComboBox.Text
            ChangedByUser = False
        End If
    End Sub
    ''' <summary>
    ''' Mirrors the from box, falling back to ToFinYr and checking against the narrower to list.
    ''' </summary>
    Private Sub tscbToFinYr_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tscbToFinYr.Validating
        Dim tsi As ToolStripComboBox = CType(sender, ToolStripComboBox)
        If Not tsi.ComboBox.Items.Contains(tsi.ComboBox.Text) Then
            If tsi.ComboBox.Items.Contains(CStr(ToFinYr)) Then
                tsi.ComboBox.Text = CStr(ToFinYr)
            Else
                If tsi.ComboBox.Items.Count > 0 Then
                    tsi.ComboBox.Text = tsi.ComboBox.Items(0).ToString
                Else : e.Cancel = True
                End If
            End If
        End If
        If ChangedByUser Then
            tsi.SelectedItem = tsi.ComboBox.Text
            ChangedByUser = False
        End If
    End Sub
    
End Class
