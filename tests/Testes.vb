''' <summary>
''' Drives Form1 through its named controls and checks Conversor directly. Most window tests start
''' with FormLido, which writes a temporary CSV, types its path into txtArquivo and clicks
''' btnLerCSV. They then use btnConverterCSV, btnArquivo or btnTableCSV; the btnSair test only shows
''' a form. The Conversor tests read a file with a header and write it back with another separator.
''' </summary>
Public Class Testes

    Private Function CriaCSV(ParamArray linhas() As String) As String
        ' Each call makes a new temporary file, and the tests leave it on disk.
        Dim nome As String = Path.GetTempFileName()
        File.WriteAllLines(nome, linhas)
        Return nome
    End Function

    Private Function Controle(Of T As Control)(form As Form, nome As String) As T
        ' The name is looked up only among the form's direct child controls, and a name not found
        ' gives Nothing.
        Return CType(form.Controls(nome), T)
    End Function

    Private Function FormLido(ParamArray linhas() As String) As Form1
        Dim form As New Form1
        ' The form is shown first because PerformClick does nothing on a button that cannot be
        ' selected, and selection needs the form visible.
        form.Show()
        Controle(Of TextBox)(form, "txtArquivo").Text = CriaCSV(linhas)
        Controle(Of Button)(form, "btnLerCSV").PerformClick()
        Return form
    End Function

    <Fact>
    Public Sub LerListaAsLinhasEHabilitaConverter()
        Dim form As Form1 = FormLido("nome,idade", "Ana,30")
        ' Reading lists the raw lines, header included, and enables conversion.
        Assert.Equal({"nome,idade", "Ana,30"}, Controle(Of ListBox)(form, "lstDados").Items.Cast(Of String))
        Assert.True(Controle(Of Button)(form, "btnConverterCSV").Enabled)
        form.Close()
    End Sub

    <Fact>
    Public Sub EscolherCanceladoMantemOArquivoLido()
        Dim form As Form1 = FormLido("nome,idade", "Ana,30")
        Dim lido As String = Controle(Of TextBox)(form, "txtArquivo").Text
        ' Closes the dialog (as Cancel) and then the message box that it brings.
        Dim fecha As New Timer With {.Interval = 300, .Enabled = True}
        ' The tick handler runs while the modal loops pump messages and closes every other open
        ' form. Disposing the timer right after the click stops it from closing anything later.
        AddHandler fecha.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(aberto) aberto IsNot form).ToList().ForEach(Sub(aberto) aberto.Close())
        Controle(Of Button)(form, "btnArquivo").PerformClick()
        fecha.Dispose()
        ' After cancelling, the earlier path must remain, so converting still reads the first
        ' file.
        Assert.Equal(lido, Controle(Of TextBox)(form, "txtArquivo").Text)
        Controle(Of Button)(form, "btnConverterCSV").PerformClick()
        ' Row 0 holds Ana, which shows the header line was not loaded as data.
        Assert.Equal("Ana", CType(Controle(Of DataGridView)(form, "dgvDados").DataSource, DataTable).Rows(0)(0))
        form.Close()
    End Sub

    <Fact>
    Public Sub ConverterCaminhoDigitadoMostraTabela()
        Dim form As Form1 = FormLido("nome,idade", "Ana,30", "Beto,25")
        Controle(Of Button)(form, "btnConverterCSV").PerformClick()
        Dim tabela As DataTable = CType(Controle(Of DataGridView)(form, "dgvDados").DataSource, DataTable)
        Assert.Equal("idade", tabela.Columns(1).ColumnName)
        Assert.Equal("Beto", tabela.Rows(1)(0))
        Assert.True(Controle(Of Button)(form, "btnTableCSV").Visible)
        form.Close()
    End Sub

    <Fact>
    Public Sub SalvarGravaATabelaDaGradeComAlteracoes()
        ' Comparing the folder's files before and after the save isolates the one new file. Single
        ' fails if none or several appear.
        Directory.CreateDirectory("c:/dados")
        Dim antes() As String = Directory.GetFiles("c:/dados", "Lanvevio_*.txt")
        Dim form As Form1 = FormLido("nome,idade", "Ana,30", "Beto,25")
        Controle(Of Button)(form, "btnConverterCSV").PerformClick()
        ' The bound table is edited directly, so the saved file must come from the grid's table
        ' and not from the source file.
        CType(Controle(Of DataGridView)(form, "dgvDados").DataSource, DataTable).Rows(0)(1) = "31"
        Controle(Of Button)(form, "btnTableCSV").PerformClick()
        Dim novo As String = Directory.GetFiles("c:/dados", "Lanvevio_*.txt").Except(antes).Single()
        Assert.Equal({"nome,idade", "Ana,31", "Beto,25"}, File.ReadAllLines(novo))
        form.Close()
    End Sub

    <Fact>
    Public Sub SairFechaAJanela()
        Dim form As New Form1
        form.Show()
        Controle(Of Button)(form, "btnSair").PerformClick()
        ' btnSair must close the form, and closing a form opened with Show disposes it.
        Assert.True(form.IsDisposed)
    End Sub

    <Fact>
    Public Sub ConversorLeEGravaCSV()
        Dim conv As New Conversor(CriaCSV("nome,idade,cidade", "Ana,30,Recife", "Beto,25,Natal"))
        Dim tabela As DataTable = conv.ConverteCSVParaDataTable(True)
        Assert.Equal({"nome", "idade", "cidade"}, tabela.Columns.Cast(Of DataColumn).Select(Function(coluna) coluna.ColumnName))
        ' The header line is not counted as a row.
        Assert.Equal(2, tabela.Rows.Count)
        Dim destino As String = Path.GetTempFileName()
        ' Writing with ';' checks that the separator comes from the argument and not from the
        ' input file's comma.
        conv.ConverteTabelaParaCSV(tabela, destino, ";")
        Assert.Equal({"nome;idade;cidade", "Ana;30;Recife", "Beto;25;Natal"}, File.ReadAllLines(destino))
    End Sub

    <Fact>
    Public Sub ConversorRecusaLinhaComCamposDemais()
        Dim conv As New Conversor(CriaCSV("nome,idade", "Ana,30,Recife"))
        ' Three fields against two header columns make Rows.Add throw.
        Assert.Throws(Of ArgumentException)(Sub() conv.ConverteCSVParaDataTable(True))
    End Sub

End Class
