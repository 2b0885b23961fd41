Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class main
    Inherits System.Windows.Forms.Form
End Class
