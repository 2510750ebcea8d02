''' <summary>
''' File formats for export: plain text, Excel workbook or comma-separated values.
''' </summary>
Public Enum ExportType
    Txt
    Excel
    CSV
End Enum
