Imports Microsoft.Office.Interop
Namespace ZENLATO
Partial Public Class 採購退賀清單

    ''' <summary>
    ''' Lays out the printed return slip. Its rows and columns are those of the purchase order
    ''' (items from row 12 to N1, TOTAL in row N1 + 1), so it takes 採購單申請's layout.
    ''' </summary>
    Private Sub AA(ByVal myExcel As Excel.Application, ByVal xlSheet As Excel.Worksheet)
        採購單申請.採購單版面(myExcel, xlSheet, N1)
    End Sub
End Class
End Namespace
