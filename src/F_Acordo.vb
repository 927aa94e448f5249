' PLACEHOLDER (build only): the issue "Acordos de Cooperação screen (F_Acordo)" writes this form.
Public Class F_Acordo
    Inherits System.Windows.Forms.Form
    Friend WithEvents tb_CNPJ As New TextBox
    Friend WithEvents ob_Proprio As New RadioButton
    Friend WithEvents ob_Indicacao As New RadioButton
    Friend WithEvents ob_Agente As New RadioButton
    Friend WithEvents ob_outro As New RadioButton
    Friend WithEvents ob_Obrigatorio As New RadioButton
    Friend WithEvents ob_NaoObrigatorio As New RadioButton
    Friend WithEvents ob_modeloAntigo As New RadioButton
End Class
