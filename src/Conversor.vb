''' <summary>
''' Reads a comma-separated file into a DataTable whose columns come from the first line, and writes
''' a DataTable back out as delimited text with a header line of column names.
''' </summary>
Public Class Conversor

    Private nomeArquivo As String

    Public Sub New(nomeArquivo As String)
        Me.nomeArquivo = nomeArquivo
    End Sub

    Public Function ConverteCSVParaDataTable(cabecalho As Boolean) As DataTable

        Dim tabela As New DataTable
        ' The first line fixes the column count. With cabecalho it also names the columns and is
        ' skipped as data; otherwise it gives unnamed columns and becomes the first row.
        For Each linha As String In File.ReadAllLines(nomeArquivo)
            Dim campos() As String = linha.Split(","c)
            If tabela.Columns.Count = 0 Then
                For Each campo As String In campos
                    tabela.Columns.Add(If(cabecalho, campo, ""))
                Next
                If cabecalho Then Continue For
            End If
            ' A later line with more fields than columns makes Rows.Add throw ArgumentException.
            tabela.Rows.Add(campos)
        Next
        Return tabela

    End Function

    Public Sub ConverteTabelaParaCSV(tabela As DataTable, destino As String, separador As String)

        Dim linhas As New List(Of String)
        linhas.Add(String.Join(separador, tabela.Columns.Cast(Of DataColumn).Select(Function(coluna) coluna.ColumnName)))
        For Each registro As DataRow In tabela.Rows
            ' Each row's values are joined in column order, so the output matches the header line.
            linhas.Add(String.Join(separador, registro.ItemArray))
        Next
        File.WriteAllLines(destino, linhas)

    End Sub

End Class
