Imports System.IO
Public Class Form1

    ''' <summary>
    ''' Path shared by all handlers: set by a confirmed dialog choice or by a successful read, and
    ''' passed to each new Conversor for conversion and saving.
    ''' </summary>
    Private nomeArquivo As String = ""
    Private dtTabela As DataTable

    Private Sub LerArquivoCSV()

        Dim ArquivoCSV As String = txtArquivo.Text.Trim
        ' On success, every line of the file becomes one list item, and the path is stored before
        ' conversion is enabled.
        If File.Exists(txtArquivo.Text) Then
            Dim lstArquivo() As String = File.ReadAllLines(ArquivoCSV)
            lstDados.Items.Clear()
            For Each registro As String In lstArquivo
                lstDados.Items.Add(registro)
            Next
            nomeArquivo = ArquivoCSV
            ' Conversion can run only after a read, so at that point nomeArquivo names a file that
            ' existed.
            btnConverterCSV.Enabled = True
        Else
            MessageBox.Show("O arquivo <<" & txtArquivo.Text & ">> não foi localizado !")
        End If


    End Sub

    Private Sub btnLerCSV_Click(sender As Object, e As EventArgs) Handles btnLerCSV.Click
        LerArquivoCSV()
    End Sub


    Private Sub btnArquivo_Click(sender As Object, e As EventArgs) Handles btnArquivo.Click
        Dim objLeArquivo As New OpenFileDialog()
        objLeArquivo.Title = "Abrir como"
        objLeArquivo.InitialDirectory = "C:\Dados"
        objLeArquivo.FileName = "Nome Arquivo"
        objLeArquivo.Filter = "Arquivos Textos (*.*)|*.*"
        Dim rsp As DialogResult = objLeArquivo.ShowDialog()
        ' If the dialog is cancelled, nomeArquivo keeps its previous value.
        If rsp = DialogResult.OK Then nomeArquivo = objLeArquivo.FileName

        ' In Visual Basic an empty string compares equal to Nothing, so an empty file name also
        ' counts as invalid.
        If rsp <> DialogResult.OK OrElse nomeArquivo = Nothing Then
            MessageBox.Show("Arquivo Inválido", "Arquivo", MessageBoxButtons.OK)
        Else
            txtArquivo.Text = objLeArquivo.FileName
        End If
        objLeArquivo.Dispose()

    End Sub

    Private Sub btnConverterCSV_Click(sender As Object, e As EventArgs) Handles btnConverterCSV.Click

        Try

            Dim cons As New Conversor(nomeArquivo)
            ' If conversion throws, the message is shown and the save button keeps its previous
            ' visibility.
            dgvDados.DataSource = cons.ConverteCSVParaDataTable(True)
            ' Saving becomes available only after a conversion succeeds.
            btnTableCSV.Visible = True

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try


    End Sub

    Private Sub btnTableCSV_Click(sender As Object, e As EventArgs) Handles btnTableCSV.Click

        Try
            Dim conv As New Conversor(nomeArquivo)
            ' The timestamp gives each save in a different second its own file name; the grid's
            ' bound table is written with a comma delimiter.
            conv.ConverteTabelaParaCSV(dgvDados.DataSource, "c:\dados\Lanvevio_" & Now.ToString("yyyyMMdd_HHmmss") & ".txt", ",") 'arquivo que foi lido e convertido para DataTable

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub btnSair_Click(sender As Object, e As EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub

End Class
