''' <summary>
''' A plain field holder; its members are public and unchecked.
''' </summary>
Public Class ActualsArgsClass
    Public dtX As New System.Data.DataTable
    Public HFI As HFIClass
    Public PeriodDecMin, PeriodDecMax, PeriodDecSel As Decimal ' maybe PeriodDec min, max, selected
    Public RepType As Integer ' size of the report
    Public CCStatus As Byte ' see CC list 3-state radio codes
    Public CCID As String ' current CC if SingleCC
End Class
