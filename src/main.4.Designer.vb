Imports System.Drawing.Drawing2D
Partial Class main
    Inherits System.Windows.Forms.Form

End Class
