Partial Class ParaForm
    Inherits System.Windows.Forms.Form
End Class
