Partial Public Class Duration : Inherits System.Windows.Forms.Form

End Class
