Imports System.Data.OleDb

Partial Public Class characterUpdater
    Inherits System.Windows.Forms.Form

End Class
