' Holds module-level state for an Excel automation session: interop references to the application,
' workbook, sheet and ranges, row and column counters, and handles to running processes.
Namespace Support
Module ExcelSession
    Private xlApplication As Excel.Application
    Private xlRange As Excel.Range
    Private xlBook As Excel.Workbook
    Private xlSheet As Excel.Worksheet
    Private iColCount As Integer
    Private rowNo As Integer
    Private rowCount As Integer
    Private colCounter As Integer
    Private rowCounter As Integer
    Private generateCN As Integer
    Private xlCopy As Excel.Range
    Private xlRange2 As Excel.Range
    Private processes() As System.Diagnostics.Process
    Private excelProcess As Process
    Private killConfirm As Boolean
    ''' <summary>
    ''' StatusText and StatusValue are the only public members here, so code outside the module can
    ''' read and set them directly.
    ''' </summary>
    Public StatusText As String
    Public StatusValue As Object
    Private excelPath As String
    Private grNo As Integer

End Module
End Namespace
