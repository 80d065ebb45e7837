Partial Public Class cKonstrukcijaTla
    Inherits System.Windows.Forms.UserControl

End Class
