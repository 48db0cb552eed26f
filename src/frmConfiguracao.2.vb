Partial Public Class frmConfiguracao
    Inherits System.Windows.Forms.Form


End Class
