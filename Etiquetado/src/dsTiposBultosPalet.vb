Partial Public Class dsTiposBultosPalet
End Class
