Partial Public Class RunForm
    Inherits System.Windows.Forms.Form

End Class
