Namespace ZENLATO
Partial Class ZENLATO
    Inherits System.Windows.Forms.Form

End Class
End Namespace
