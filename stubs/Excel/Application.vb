' Stand-in for Microsoft Excel (Microsoft.Office.Interop.Excel.Application): there is no Excel and
' no COM here. It holds only the members F_Exportar calls. It keeps the cells written, and when it
' is made Visible it saves the sheet as a CSV file and tells where.
Imports System.Collections.Generic
Imports System.IO
Imports System.Text

Namespace Microsoft.Office.Interop.Excel

    Public Class Application

        Private ReadOnly celulas As New Dictionary(Of Tuple(Of Integer, Integer), Object)
        Private _visible As Boolean

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Workbooks As New Workbooks(celulas)
        Public ReadOnly Property Columns As New Columns

        ''' <summary>
        ''' Cells holds plain values and returns Nothing for a cell never written. Excel's Cells
        ''' returns a Range object instead.
        ''' </summary>
        Public Property Cells(row As Integer, col As Integer) As Object
            Get
                Dim valor As Object = Nothing
                celulas.TryGetValue(Tuple.Create(row, col), valor)
                Return valor
            End Get
            Set(value As Object)
                celulas(Tuple.Create(row, col)) = value
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value
                If value Then Salvar()
            End Set
        End Property

        Public Sub Quit()
            celulas.Clear()
        End Sub

        Private Sub Salvar()
            Dim linhas As Integer = 0, colunas As Integer = 0
            For Each chave In celulas.Keys
                linhas = Math.Max(linhas, chave.Item1)
                colunas = Math.Max(colunas, chave.Item2)
            Next
            Dim texto As New StringBuilder
            For r As Integer = 1 To linhas
                Dim campos As New List(Of String)
                For c As Integer = 1 To colunas
                    Dim valor As String = If(Cells(r, c), "").ToString()
                    campos.Add("""" & valor.Replace("""", """""") & """")
                Next
                texto.AppendLine(String.Join(";", campos))
            Next
            Dim arquivo As String = Path.Combine(Path.GetTempPath(), "planilha_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & ".csv")
            File.WriteAllText(arquivo, texto.ToString(), Encoding.UTF8)
            Microsoft.VisualBasic.Interaction.MsgBox("Planilha salva em " & arquivo, Microsoft.VisualBasic.MsgBoxStyle.Information, "Excel")
        End Sub

    End Class

    Public Class Workbooks
        Private ReadOnly celulas As System.Collections.IDictionary

        Friend Sub New(celulas As System.Collections.IDictionary)
            Me.celulas = celulas
        End Sub

        ' A new workbook: its active sheet, the one Cells writes, starts empty.
        Public Sub Add(Optional template As Object = Nothing)
            celulas.Clear()
        End Sub
    End Class

    Public Class Columns
        ''' <summary>
        ''' AutoFit does nothing in this stub, while Excel resizes the columns to fit their
        ''' contents.
        ''' </summary>
        Public Sub AutoFit()
        End Sub
    End Class

End Namespace
