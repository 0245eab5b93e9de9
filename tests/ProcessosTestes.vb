''' <summary>Closing, opening and renaming the three programs, as Form1 and the modules do it.</summary>
Public Class ProcessosTestes
    Inherits Testes

    ''' <summary>Points the three folder settings at new folders holding SATBR, EMAIL and IMPRESSAO; returns their programs.</summary>
    Private Function TresPastas() As String()
        Configuracao.PastaSatBelsaRia = Pasta("SATBR")
        Configuracao.PastaEmailBelsaRia = Pasta("EMAIL")
        Configuracao.PastaImpressaoBelsaRia = Pasta("IMPRESSAO")
        Return {Configuracao.PastaSatBelsaRia & "SATBR.exe", Configuracao.PastaEmailBelsaRia & "EMAIL.exe", Configuracao.PastaImpressaoBelsaRia & "IMPRESSAO.exe"}
    End Function

    ''' <summary>
    ''' The programs are the managed stand-in, which mono runs as mono-sgen: only taskkill, given
    ''' their image names, can find them.
    ''' </summary>
    <Fact>
    Sub Fechar_EndsTheProgramOfEachFolderThroughItsImageNameAndNoOther()
        ' The OUTRO folder is in no setting, so it is the control that has to survive the three
        ' closes.
        Dim Programas = TresPastas().Concat({Pasta("OUTRO") & "OUTRO.exe"}).ToArray()
        For Each Programa In Programas
            IO.File.Copy(IO.Path.Combine(AppContext.BaseDirectory, "ProgramaMonitorado.exe"), Programa, True)
            Process.Start(Programa)
        Next
        Assert.All(Programas, Sub(p) Assert.True(Rodando(p)))

        Dim Janela = MyProject.Forms.Form1
        Janela.FecharAplicativoSat(Nothing)
        Janela.FecharEmailBelsaRia()
        Janela.FecharImpressaoBelsaRia()

        ' The expected results follow the order of Programas: the three configured programs have
        ' stopped and OUTRO still runs.
        Assert.Equal({False, False, False, True}, Programas.Select(Function(p) Rodando(p)).ToArray())
    End Sub

    <Theory>
    <InlineData("MonitorarSat", "PastaSatBelsaRia", "SATBR")>
    <InlineData("MonitorarEmail", "PastaEmailBelsaRia", "EMAIL")>
    <InlineData("MonitorarImpressaoBelsaRia", "PastaImpressaoBelsaRia", "IMPRESSAO")>
    Sub Monitorar_StartsTheProgramAndLeavesItRunningUnderItsName(Metodo As String, Chave As String, Nome As String)
        Dim Folder = Pasta(Nome)
        Configuracao(Chave) = Folder

        ' Chamar finds the method even when it is non-public, by name on the instance.
        Chamar(MyProject.Forms.Form1, Metodo)

        ' The folder still holds only its original file, so starting the program renamed nothing.
        Assert.Equal({Nome & ".exe"}, IO.Directory.GetFiles(Folder).Select(Function(f) IO.Path.GetFileName(f)).ToArray())
        Assert.True(Rodando(Folder & Nome & ".exe"))
    End Sub

    ''' <summary>
    ''' The check after the wait finds the program stopped: it is renamed with its first five
    ''' characters and today's date, also from a name dated on an earlier day, and started.
    ''' </summary>
    <Theory>
    <InlineData("Buscar_Nome_Aplicativos_Em_Pastas", "VerificarSatBelsaRiaDepoisTempoEspera", "PastaSatBelsaRia", "SATBR01011999")>
    <InlineData("ControleEmail", "VerificarEmailbelsaRiaDepoisTempoEspera", "PastaEmailBelsaRia", "EMAIL")>
    <InlineData("ControleImpressaobelsaRia", "VerificarImpressaoBelsaRia", "PastaImpressaoBelsaRia", "IMPRE01011999")>
    Sub Verificar_RenamesAStoppedProgramWithTodaysDateAndStartsIt(Modulo As String, Metodo As String, Chave As String, Nome As String)
        Dim Folder = Pasta(Nome)
        Configuracao(Chave) = Folder

        ' The module's method is shared, so it is invoked with no target; the type is looked up by
        ' its name under the ControleServidorBelsaRia namespace.
        GetType(Form1).Assembly.GetType("ControleServidorBelsaRia." & Modulo).GetMethod(Metodo).Invoke(Nothing, Nothing)

        ' The first five characters are kept and any old date is dropped: "SATBR01011999" becomes
        ' "SATBR" followed by today's ddMMyyyy, and "EMAIL", which has exactly five characters,
        ' only gains the date.
        Dim Novo = Nome.Substring(0, 5) & Data & ".exe"
        Assert.Equal({Novo}, IO.Directory.GetFiles(Folder).Select(Function(f) IO.Path.GetFileName(f)).ToArray())
        Assert.True(Rodando(Folder & Novo))
    End Sub

    <Fact>
    Sub IniciarSatForm_ClosesAndReopensAllThree()
        Dim Programas = TresPastas()
        ' The programs are started first, and their Process objects are kept to show afterwards
        ' that these same processes ended.
        Dim Antigos = Programas.Select(Function(p) Process.Start(p)).ToArray()
        Dim Janela = MyProject.Forms.Form1

        Chamar(Janela, "IniciarSatForm")
        Aguardar(Janela)

        Assert.All(Antigos, Sub(p) Assert.True(p.HasExited))
        Assert.All(Programas, Sub(p) Assert.True(Rodando(p)))
    End Sub

    <Fact>
    Sub ReabrirAplicativo_StartsTheProgramWhenNoneRuns()
        Dim Folder = Pasta("EMAIL")

        ' The folder is passed in directly and is in no setting.
        MyProject.Forms.Form1.ReabrirAplicativo(Folder, "EMAIL")

        Assert.True(Rodando(Folder & "EMAIL.exe"))
    End Sub

    <Fact>
    Sub FoldersWithoutProgramOrMissing_StartNothingAndThrowNothing()
        Dim Vazia = Pasta()
        ' There are two cases: a folder that exists but is empty, and one that does not exist.
        For Each Folder In {Vazia, Base & "/nao-existe/"}
            Configuracao.PastaSatBelsaRia = Folder
            Configuracao.PastaEmailBelsaRia = Folder
            Configuracao.PastaImpressaoBelsaRia = Folder
            Dim Janela = MyProject.Forms.Form1
            Janela.FecharAplicativoSat(Nothing)
            Janela.FecharEmailBelsaRia()
            Janela.FecharImpressaoBelsaRia()
            For Each Metodo In {"MonitorarSat", "MonitorarEmail", "MonitorarImpressaoBelsaRia"}
                Chamar(Janela, Metodo)
            Next
            Janela.ReabrirAplicativo(Folder, "SATBR")
        Next

        ' Nothing was copied or renamed into the empty folder.
        Assert.Empty(IO.Directory.GetFileSystemEntries(Vazia))
        ' No process is running from anywhere under Base.
        Assert.False(Rodando(Base))
    End Sub
End Class
