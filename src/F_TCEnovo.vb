' Declares the controls of a Windows Forms form (a combo box, labels, checkboxes and radio buttons
' in group boxes, a grid and two buttons) together with per-form working fields, and releases its
' component container when the form is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class F_TCEnovo
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents cb_Companhia As ComboBox
    Friend WithEvents lb_Apolice As Label
    Friend WithEvents lb_Companhia As Label
    Friend WithEvents gb_Documentos As GroupBox
    Friend WithEvents cb_Aproveitamento As CheckBox
    Friend WithEvents cb_Relatorio As CheckBox
    Friend WithEvents cb_Aditivo As CheckBox
    Friend WithEvents cb_PlanAtividades As CheckBox
    Friend WithEvents cb_TCE As CheckBox
    Friend WithEvents gb_Localizacao As GroupBox
    Friend WithEvents cb_ArquivadoStEstagio As CheckBox
    Friend WithEvents cb_ArquivadoSecretaria As CheckBox
    Friend WithEvents rb_Arquivado As RadioButton
    Friend WithEvents rb_devolvido As RadioButton
    Friend WithEvents rb_Aluno As RadioButton
    Friend WithEvents rb_Coordenador As RadioButton
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents lb_idCurso As Label
    Friend WithEvents lb_idApolice As Label
    Friend WithEvents lb_idSeguradora As Label
    Friend WithEvents bt_limpar As Button
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents gb_TipoEstagio As GroupBox
    Friend WithEvents rb_Obrigatorio As RadioButton
    Friend WithEvents rb_NaoObrigatorio As RadioButton
    Friend WithEvents lb_idTCE As Label
    Friend WithEvents lb_totalRegistros As Label

    Dim novoUsuario As String
    Dim agenteInt As String
    Dim tipoVinculo As String
    Dim idApolice As Integer
    Dim idSeguradora As Integer
    Dim idCurso As Integer
    Dim hrTCE As Integer
    ''' <summary>
    ''' Starts as "Gravar"; any comparison against this string is case-sensitive.
    ''' </summary>
    Dim funcaobotao As String = "Gravar"
    ''' <summary>
    ''' Both stay Nothing until assigned, so code using them must check or assign first.
    ''' </summary>
    Dim dv As DataView
    Dim cm As CurrencyManager

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if disposing the container
        ' throws.
        Try
            ' When disposing is False (the finalizer path), managed components are left alone;
            ' components is Nothing if the container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
