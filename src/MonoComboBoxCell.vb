''' <summary>
''' For Mono only: Mono's DataGridViewComboBoxCell shows the stored code instead of the
''' DisplayMember text, opens on the first item, and stores the picked text instead of its
''' ValueMember code. This cell looks both ways up in the column's DataSource table.
''' </summary>
Friend Class MonoComboBoxCell
    Inherits DataGridViewComboBoxCell

    ''' <summary>
    ''' Under Mono, gives Col this cell, keeping the designer's look; on .NET it does nothing. Call it
    ''' before the column's DataSource is set.
    ''' </summary>
    Friend Shared Sub UseUnderMono(ByVal Col As DataGridViewComboBoxColumn)
        If Type.GetType("Mono.Runtime") IsNot Nothing Then Col.CellTemplate = New MonoComboBoxCell With {.DisplayStyle = Col.DisplayStyle, .FlatStyle = Col.FlatStyle}
    End Sub

    Private Function Map(Value As Object, FromCol As String, ToCol As String) As Object
        For Each Row As DataRow In CType(DataSource, DataTable).Rows
            If Row(FromCol).ToString = Convert.ToString(Value) Then Return Row(ToCol)
        Next
        Return Nothing
    End Function

    Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As System.ComponentModel.TypeConverter, formattedValueTypeConverter As System.ComponentModel.TypeConverter, context As DataGridViewDataErrorContexts) As Object
        Return If(Map(value, ValueMember, DisplayMember), MyBase.GetFormattedValue(value, rowIndex, cellStyle, valueTypeConverter, formattedValueTypeConverter, context))
    End Function

    Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As System.ComponentModel.TypeConverter, valueTypeConverter As System.ComponentModel.TypeConverter) As Object
        Return If(Map(formattedValue, DisplayMember, ValueMember), MyBase.ParseFormattedValue(formattedValue, cellStyle, formattedValueTypeConverter, valueTypeConverter))
    End Function

    Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        Dim Combo As ComboBox = DataGridView.EditingControl
        Combo.SelectedIndex = Combo.FindStringExact(Convert.ToString(initialFormattedValue))
    End Sub
End Class
