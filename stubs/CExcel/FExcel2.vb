' Stand-in for the maker's CExcel library, which can't be had here: a small working replacement
' whose FExcel2 hands the writing of the workbook to ClosedXML.
Public Class FExcel2

    ''' <summary>
    ''' Writes "archivo.xlsx" into the user's Documents folder, replacing a file of that name: one worksheet
    ''' named hoja at the 1-based position, the title in its first row, the grid's column headers in the
    ''' next one, then every row's cell values. A failure is left to the caller.
    ''' </summary>
    Public Sub ExportarDatosExcel(dgv As DataGridView, hoja As String, titulo As String, posicion As Integer, archivo As String)
        Using libro As New XLWorkbook()
            Dim pestana = libro.Worksheets.Add(hoja, posicion)
            pestana.Cell(1, 1).Value = titulo
            For columna = 0 To dgv.Columns.Count - 1
                pestana.Cell(2, columna + 1).Value = dgv.Columns(columna).HeaderText
                For fila = 0 To dgv.Rows.Count - 1
                    pestana.Cell(fila + 3, columna + 1).Value = XLCellValue.FromObject(dgv.Rows(fila).Cells(columna).Value)
                Next
            Next
            libro.SaveAs(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), archivo & ".xlsx"))
        End Using
    End Sub

End Class
