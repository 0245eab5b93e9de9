''' <summary>The window's own jobs, on Form1 as My.Application makes it (My.Forms.Form1).</summary>
Public Class JanelaTestes
    Inherits Testes

    ''' <summary>Settings that send the start-up sequence to folders that don't exist, so it acts on nothing.</summary>
    Private Sub SemPastas()
        ' Nothing creates these subfolders under Base, so each of the three paths is missing and
        ' the start-up sequence has no program to close, rename or start.
        Configuracao.PastaSatBelsaRia = Base & "/sat/"
        Configuracao.PastaEmailBelsaRia = Base & "/email/"
        Configuracao.PastaImpressaoBelsaRia = Base & "/impressao/"
    End Sub

    ''' <summary>Shows the window, which runs Form1_Load, and waits for the start-up sequence it begins.</summary>
    Private Function Abrir() As Form1
        ' After Largar has cleared m_Form1, this returns a new default instance, so every call to
        ' Abrir gets a window whose Form1_Load has not run yet.
        Dim Janela = MyProject.Forms.Form1
        Janela.Show()
        ' Aguardar joins the start-up threads, so the asserts that follow do not race with work
        ' those threads are still doing.
        Aguardar(Janela)
        Return Janela
    End Function

    <Fact>
    Sub Load_WritesTheDefaultsIntoEmptySettingsAndKeepsSetOnes()
        ' Every key is emptied first, so Form1_Load has to fall back to its defaults for each of
        ' the five settings.
        For Each Chave In {"PastaSatBelsaRia", "PastaEmailBelsaRia", "PastaImpressaoBelsaRia", "HoraInicio", "HoraFim"}
            Configuracao(Chave) = ""
        Next
        Dim Janela = Abrir()
        ' Reload reads the stored user.config, so the assert below checks that the defaults were
        ' saved and not only held in memory.
        Configuracao.Reload()
        Assert.Equal({"C:\Taltedex_\exeSatBelsaRia\", "C:\Taltedex_\exeEmailAutomatico\", "C:\Taltedex_\exeImpressaoBelsaRia\", "01", "01"},
                     {Configuracao.PastaSatBelsaRia, Configuracao.PastaEmailBelsaRia, Configuracao.PastaImpressaoBelsaRia, Configuracao.HoraInicio, Configuracao.HoraFim})
        Assert.Equal({"C:\Taltedex_\exeSatBelsaRia\", "C:\Taltedex_\exeEmailAutomatico\", "C:\Taltedex_\exeImpressaoBelsaRia\", "01", "01"},
                     {Janela.txtCaminhoSat.Text, Janela.txtCaminhoEmailbelsaRia.Text, Janela.txtCaminhoImpressaoBelsaRia.Text, Janela.cbxHoraInicio.Text, Janela.cboxHoraFim.Text})

        ' The first window is dropped, so the next Abrir builds a new one whose Load sees the
        ' values set below.
        Largar()
        SemPastas()
        Configuracao.HoraInicio = "05"
        Configuracao.HoraFim = "22"
        Janela = Abrir()
        Assert.Equal({Base & "/sat/", Base & "/email/", Base & "/impressao/", "05", "22"},
                     {Janela.txtCaminhoSat.Text, Janela.txtCaminhoEmailbelsaRia.Text, Janela.txtCaminhoImpressaoBelsaRia.Text, Janela.cbxHoraInicio.Text, Janela.cboxHoraFim.Text})
        ' Values that were already set come back unchanged, so Load does not overwrite a setting
        ' that is not empty.
        Assert.Equal({Base & "/sat/", "05", "22"}, {Configuracao.PastaSatBelsaRia, Configuracao.HoraInicio, Configuracao.HoraFim})
    End Sub

    <Fact>
    Sub Relogio_ShowsTheDateAndTimeAfterATick()
        SemPastas()
        Dim Janela = Abrir()
        Dim Fim = Now.AddSeconds(5)
        ' The label shows zeros until Timer1 first ticks; DoEvents pumps this thread's messages so
        ' the timer can fire, and the loop gives up after five seconds.
        While Janela.lblDataHora.Text = "00/00/0000 00:00:00" AndAlso Now < Fim
            Application.DoEvents()
        End While
        Dim Mostrada = Date.ParseExact(Janela.lblDataHora.Text, "dd/MM/yyyy HH:mm:ss", Nothing)
        ' The three-second lower bound leaves room for the tick delay and for the label dropping
        ' the fraction of a second.
        Assert.InRange(Mostrada, Now.AddSeconds(-3), Now)
    End Sub

    <Fact>
    Sub HourCombos_SaveTheChosenItemAndSwallowTypedKeys()
        ' The window is never shown here; setting SelectedItem alone raises the combos' change
        ' handlers, which save the hour.
        Dim Janela = MyProject.Forms.Form1
        Janela.cbxHoraInicio.SelectedItem = "07"
        Janela.cboxHoraFim.SelectedItem = "23"
        Configuracao.Reload()
        Assert.Equal({"07", "23"}, {Configuracao.HoraInicio, Configuracao.HoraFim})

        For Each Caixa In {Janela.cbxHoraInicio, Janela.cboxHoraFim}
            Dim Tecla As New KeyPressEventArgs("5"c)
            ' OnKeyPress is protected, so it is reached through reflection; Handled set to true
            ' means the typed key is thrown away.
            Chamar(Caixa, "OnKeyPress", Tecla)
            Assert.True(Tecla.Handled)
        Next
    End Sub

    <Fact>
    Sub Tray_MinimizarHidesTheWindowAndShowsTheBalloon_ADoubleClickBringsItBackWithoutStartingAgain()
        SemPastas()
        Dim Janela = Abrir()
        ' The start-up thread is kept so the test can later show that a double-click does not
        ' begin the sequence again.
        Dim Inicio = Linha(Janela, "IniciarSat")
        Dim Baloes = 0
        AddHandler Janela.NotifyIcon1.BalloonTipShown, Sub() Baloes += 1

        Janela.btnMinimizar.PerformClick()
        ' Baloes = 1 is turned into a Boolean so that both arrays hold the same type.
        Assert.Equal({False, False, True}, {Janela.Visible, Janela.ShowInTaskbar, Baloes = 1})

        Chamar(Janela.NotifyIcon1, "OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Assert.Equal({True, True}, {Janela.Visible, Janela.ShowInTaskbar})
        Assert.Same(Inicio, Linha(Janela, "IniciarSat"))
    End Sub

    <Fact>
    Sub Close_HidesTheWindowToTheTrayAndKeepsItOpen()
        SemPastas()
        Dim Janela = Abrir()

        ' Close does not end the window here: afterwards it is hidden but not disposed.
        Janela.Close()

        Assert.Equal({False, False}, {Janela.IsDisposed, Janela.Visible})
    End Sub

    ''' <summary>Presses the OK or the Cancel button of the dialog that opens next, once it shows.</summary>
    Private Sub Responder(Ok As Boolean)
        ' The timer ticks on this thread while the dialog's modal loop runs; it must be started
        ' before the click, because opening the dialog blocks until it closes.
        Dim Relogio As New Timer With {.Interval = 300}
        AddHandler Relogio.Tick,
            Sub()
                For Each Dialogo As Form In Application.OpenForms
                    ' Any open form that is not Form1 is taken to be the folder dialog.
                    If Not TypeOf Dialogo Is Form1 Then
                        Relogio.Stop()
                        If Ok Then Dialogo.AcceptButton.PerformClick() Else Dialogo.CancelButton.PerformClick()
                        Exit For
                    End If
                Next
            End Sub
        Relogio.Start()
    End Sub

    <Theory>
    <InlineData("BuscarPastaSat", "txtCaminhoSat", "PastaSatBelsaRia", "SATBR")>
    <InlineData("BuscarPastaEmail", "txtCaminhoEmailbelsaRia", "PastaEmailBelsaRia", "EMAIL")>
    <InlineData("BuscarPastaImpressao", "txtCaminhoImpressaoBelsaRia", "PastaImpressaoBelsaRia", "IMPRESSAO")>
    Sub FolderButtons_OnOkShowSaveAndRestartTheFoldersProgram_OnCancelChangeNothing(Botao As String, Caixa As String, Chave As String, Nome As String)
        Dim Janela = MyProject.Forms.Form1
        ' The picture boxes and text boxes are non-public properties of Form1, so they are read
        ' through reflection by name.
        Dim Imagem = CType(GetType(Form1).GetProperty(Botao, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Janela), PictureBox)
        Dim Texto = CType(GetType(Form1).GetProperty(Caixa, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Janela), TextBox)
        Dim Antiga = Pasta()
        ' The old setting points at an empty folder, so the test can tell whether Cancel left it
        ' untouched.
        Configuracao(Chave) = Antiga
        Dim Folder = Pasta(Nome)
        Dim Programa = Process.Start(Folder & Nome & ".exe")
        ' The dialog gives the path without its separator, yet the asserts below expect the folder
        ' with it, as in ".../x" shown as ".../x/".
        Janela.FolderBrowserDialog1.SelectedPath = Folder.TrimEnd(IO.Path.DirectorySeparatorChar)

        Responder(False)
        Chamar(Imagem, "OnClick", EventArgs.Empty)
        Assert.Equal({"", Antiga}, {Texto.Text, Configuracao(Chave)})

        Responder(True)
        Chamar(Imagem, "OnClick", EventArgs.Empty)
        ' The folder's program is restarted on the window's threads, which are joined before the
        ' checks.
        Aguardar(Janela)
        Configuracao.Reload()
        Assert.Equal({Folder, Folder}, {Texto.Text, Configuracao(Chave)})
        ' The process started before the click has ended, and a new one runs from the same path.
        Assert.True(Programa.HasExited)
        Assert.True(Rodando(Folder & Nome & ".exe"))
    End Sub
End Class
