Partial Class frmProyectoImpresion
    Inherits System.Windows.Forms.Form

End Class
