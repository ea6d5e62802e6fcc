Option Explicit On

Imports myeval.eval

Partial Public Class Log_Entry
    Inherits System.Windows.Forms.Form

End Class
