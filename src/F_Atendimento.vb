' PLACEHOLDER (build only): the issue "Atendimento screen (F_Atendimento)" writes this form.
Public Class F_Atendimento
    Inherits System.Windows.Forms.Form
    Friend WithEvents lb_idAtdo As New Label
End Class
