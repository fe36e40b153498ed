Partial Public Class frmOEM_DVR4000

    Inherits System.Windows.Forms.Form
End Class
