' Windows form that declares its controls and some private working values, creates its layout in
' the constructor through InitializeComponent, and releases its component container when disposed.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class F_TCE
    Inherits System.Windows.Forms.Form

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lb_Apolice As Label
    Friend WithEvents lb_Companhia As Label
    Friend WithEvents cb_Apolice As ComboBox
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
    Friend WithEvents bt_Gravar As Button
    Friend WithEvents gb_TipoEstagio As GroupBox
    Friend WithEvents lb_idTCE As Label
    Friend WithEvents bt_acordo As Button
    Friend WithEvents lb_vigenciaAte As Label
    Friend WithEvents lb_assinadoEm As Label
    Friend WithEvents lb_idSeguradora As Label
    Friend WithEvents lb_idApolice As Label
    Friend WithEvents lb_idCurso As Label
    Friend WithEvents bt_limpar As Button

    ''' <summary>
    ''' Dim at class level makes these fields Private, so only this form's own code can read or set
    ''' them.
    ''' </summary>
    Dim novoUsuario, agenteInt, tipoVinculo As String
    Dim idApolice, idSeguradora, idCurso As Int32
    Dim hrTCE As Integer
    ''' <summary>
    ''' The field initializer runs before the constructor body, so the value is already "Gravar"
    ''' when InitializeComponent runs.
    ''' </summary>
    Dim funcaobotao As String = "Gravar"

    Public Sub New()
        InitializeComponent()
    End Sub

    'Descartar substituições de formulário para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are only released on an explicit Dispose call (disposing True), and the
            ' Nothing check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Form cleanup still runs even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
