Partial Public Class TorreZo
    Inherits System.Windows.Forms.Form

End Class
