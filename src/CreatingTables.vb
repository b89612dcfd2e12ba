Public Class CreatingTables
    Inherits System.Windows.Forms.Form

End Class
