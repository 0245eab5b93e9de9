''' <summary>
''' Keeps three external programs running from a window that lives in the tray, and restarts them
''' once a day; each program is found as the .exe inside a folder held in My.Settings. At load the
''' form fills in default folders and hours, hides itself and starts IniciarSatForm on a background
''' thread. That thread starts close and start workers for the SAT, e-mail and print programs in
''' turn, with counting-loop pauses between them. Timer1_Tick then repeats the same close/start
''' pairs at fixed minutes of the hour held in HoraFim. Each worker first calls
''' BuscarNomeExeMaIs_Brasil, which both names the program and kills it, so a start worker normally
''' finds it stopped and launches it hidden. The folder buttons and hour lists write straight to
''' My.Settings, which the workers and the timer read again on each run.
''' </summary>
Public Class Form1

#Region "Variáveis Globais, Classes para threading"

    '---------------------------------------------------
    'Criando variáveis de Threadings
    Private AbrirSat As Threading.Thread
    ''' <summary>
    ''' Each thread field keeps only the latest thread started for that job; starting another
    ''' overwrites the reference without waiting for the earlier thread.
    ''' </summary>
    Private FecharSat As Threading.Thread
    ''' <summary>
    ''' Besides holding the startup thread, a value other than Nothing here tells Form1_Load that
    ''' the startup sequence has already begun.
    ''' </summary>
    Private IniciarSat As Threading.Thread

    'Fechar e inciar aplicativo e-mail
    Private FecharEmail As Threading.Thread
    Private IniciarEmail As Threading.Thread

    Private FecharImpressao As Threading.Thread
    Private IniciarImpressao As Threading.Thread

    ''' <summary>
    ''' Counts timer ticks; Timer1_Tick resets it to 0 when the SAT program is reopened at minute
    ''' 10, so it holds the ticks since that reopening.
    ''' </summary>
    Private qtdTeste As Integer = 0

    '-------------------------------------------------------

#End Region

#Region "Eventos Load"

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Load runs the startup sequence at most once per form: once IniciarSat is set, later Load
        ' events leave here.
        If IniciarSat IsNot Nothing Then Exit Sub
        Try
            MinimizarRelogio()
            txtOrientacao.Text = "Esse programa é destinado a monitorar o funcionamento do sat fiscal!" & vbCrLf &
                                 "Será configurado um horario padrão para o Sat BelsaRia ser fechado e aberto todos os" & vbCrLf &
                                 "dias em computadores que ficam ligados 24 Horas, por padrão ele fechará o aplicativo sat" & vbCrLf &
                                 "as 01:00 da madrugada e abrirá o sat BelsaRia 10 minutos depois." & vbCrLf &
                                 "Nunca feche esse programa, apenas minimize no botão 'Minimizar logo abaixo!'"
            ' An empty setting means it was never set: each missing value gets its default and is
            ' saved at once, so the workers read the same value.
            If My.Settings.PastaSatBelsaRia = "" Then
                My.Settings.PastaSatBelsaRia = "C:\Taltedex_\exeSatBelsaRia\"
                My.Settings.Save()
            End If
            If My.Settings.PastaEmailBelsaRia = "" Then
                My.Settings.PastaEmailBelsaRia = "C:\Taltedex_\exeEmailAutomatico\"
                My.Settings.Save()
            End If
            If My.Settings.PastaImpressaoBelsaRia = "" Then
                My.Settings.PastaImpressaoBelsaRia = "C:\Taltedex_\exeImpressaoBelsaRia\"
                My.Settings.Save()
            End If
            ' Hours are two-digit text because Timer1_Tick compares them with a time formatted by
            ' "HH"; "01" matches 01:00:00, while "1" would build "1:00:00" and never match.
            If My.Settings.HoraInicio = "" Then
                My.Settings.HoraInicio = "01"
                My.Settings.Save()
            End If
            If My.Settings.HoraFim = "" Then
                My.Settings.HoraFim = "01"
                My.Settings.Save()
            End If
            txtCaminhoSat.Text = My.Settings.PastaSatBelsaRia
            txtCaminhoEmailbelsaRia.Text = My.Settings.PastaEmailBelsaRia
            txtCaminhoImpressaoBelsaRia.Text = My.Settings.PastaImpressaoBelsaRia
            cbxHoraInicio.Text = My.Settings.HoraInicio
            cboxHoraFim.Text = My.Settings.HoraFim

            ' The startup chain runs on a background thread so its long counting pauses do not
            ' freeze the window, and the thread does not keep the process alive on exit.
            IniciarSat = New Threading.Thread(AddressOf IniciarSatForm)
            IniciarSat.IsBackground = True
            IniciarSat.Start()

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Iniciando Aplicativos BelsaRia"

    ''' <summary>
    ''' Runs the first restart of all three programs in the order the timer uses each day: close
    ''' SAT, start SAT, close e-mail, start e-mail, close print, start print. Each worker gets its
    ''' own background thread. A counting loop between starts spaces them apart, so the pause length
    ''' depends on CPU speed, not on a clock.
    ''' </summary>
    Private Sub IniciarSatForm()
        Try
            FecharSat = New Threading.Thread(AddressOf FecharAplicativoSat)
            FecharSat.IsBackground = True
            FecharSat.Start()

            ' Counts to 1,000,000,000, which is within Integer range (max 2,147,483,647), so the
            ' loop ends at 1,000,000,001 without overflow.
            Dim rep As Integer = 1
            Do
                rep = rep + 1
            Loop While rep <= 1000000000

            AbrirSat = New Threading.Thread(AddressOf MonitorarSat)
            AbrirSat.IsBackground = True
            AbrirSat.Start()

            rep = 1
            Do
                rep = rep + 1
            Loop While rep <= 1000000000

            FecharEmail = New Threading.Thread(AddressOf FecharEmailBelsaRia)
            FecharEmail.IsBackground = True
            FecharEmail.Start()

            rep = 1
            Do
                rep = rep + 1
            Loop While rep <= 1000000000

            IniciarEmail = New Threading.Thread(AddressOf MonitorarEmail)
            IniciarEmail.IsBackground = True
            IniciarEmail.Start()

            rep = 1
            Do
                rep = rep + 1
            Loop While rep <= 1000000000


            FecharImpressao = New Threading.Thread(AddressOf FecharImpressaoBelsaRia)
            FecharImpressao.IsBackground = True
            FecharImpressao.Start()

            rep = 1
            Do
                rep = rep + 1
            Loop While rep <= 1000000000

            IniciarImpressao = New Threading.Thread(AddressOf MonitorarImpressaoBelsaRia)
            IniciarImpressao.IsBackground = True
            IniciarImpressao.Start()

        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Monitorando Aplicativos"

    ''' <summary>
    ''' Starts the e-mail program hidden when no process has its name. The name lookup also kills
    ''' the program through taskkill and waits for it, so the count that follows normally finds none
    ''' and the program is started again. After a launch it waits on a counting loop and then calls
    ''' ControleEmail.VerificarEmailbelsaRiaDepoisTempoEspera. When the program is found running, it
    ''' returns without that call.
    ''' </summary>
    Private Sub MonitorarEmail()
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = BuscarNomeExeMaIs_Brasil(My.Settings.PastaEmailBelsaRia)

            ' Process names carry no ".exe", which is why the lookup returns the file name with
            ' its extension removed.
            For Each process As Process In Process.GetProcesses()
                If process.ProcessName = nomeAplicativo Then
                    contador = contador + 1
                End If
            Next

            If contador = 0 Then
                Try
                    ' The folder setting ends with its separator, so plain concatenation gives a
                    ' full path such as the default folder followed by "App.exe".
                    Dim Aplicativo As String = My.Settings.PastaEmailBelsaRia & nomeAplicativo & ".exe"

                    Dim PInfo As New ProcessStartInfo(Aplicativo)
                    PInfo.WindowStyle = ProcessWindowStyle.Hidden
                    ' A failed launch is swallowed here, so the pause and the follow-up call still
                    ' run.
                    Process.Start(PInfo)
                Catch ex As Exception

                End Try
                ' Long is needed because 10,000,000,000 exceeds Integer's 2,147,483,647; this
                ' pause counts ten times as far as the startup ones.
                Dim rep As Long = 1
                Do
                    rep = rep + 1
                Loop While rep <= 10000000000

                ControleEmail.VerificarEmailbelsaRiaDepoisTempoEspera()

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as MonitorarEmail for the print folder, ending with
    ''' ControleImpressaobelsaRia.VerificarImpressaoBelsaRia after the pause.
    ''' </summary>
    Private Sub MonitorarImpressaoBelsaRia()
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = BuscarNomeExeMaIs_Brasil(My.Settings.PastaImpressaoBelsaRia)

            For Each process As Process In Process.GetProcesses()
                If process.ProcessName = nomeAplicativo Then
                    contador = contador + 1
                End If
            Next

            If contador = 0 Then
                Try
                    Dim Aplicativo As String = My.Settings.PastaImpressaoBelsaRia & nomeAplicativo & ".exe"

                    Dim PInfo As New ProcessStartInfo(Aplicativo)
                    PInfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(PInfo)
                Catch ex As Exception

                End Try
                Dim rep As Long = 1
                Do
                    rep = rep + 1
                Loop While rep <= 10000000000

                ControleImpressaobelsaRia.VerificarImpressaoBelsaRia()

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as MonitorarEmail for the SAT folder; after the pause it calls
    ''' Buscar_Nome_Aplicativos_Em_Pastas.VerificarSatBelsaRiaDepoisTempoEspera.
    ''' </summary>
    Private Sub MonitorarSat()
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = BuscarNomeExeMaIs_Brasil(My.Settings.PastaSatBelsaRia)

            For Each process As Process In Process.GetProcesses()
                If process.ProcessName = nomeAplicativo Then
                    contador = contador + 1
                End If
            Next

            If contador = 0 Then
                Try
                    Dim Aplicativo As String = My.Settings.PastaSatBelsaRia & nomeAplicativo & ".exe"

                    Dim PInfo As New ProcessStartInfo(Aplicativo)
                    PInfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(PInfo)
                Catch ex As Exception

                End Try
                Dim rep As Long = 1
                Do
                    rep = rep + 1
                Loop While rep <= 10000000000

                Buscar_Nome_Aplicativos_Em_Pastas.VerificarSatBelsaRiaDepoisTempoEspera()

            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Fechar Aplicativo"

    ''' <summary>
    ''' Returns the name of the last .exe found in the folder, without ".exe", and as a side effect
    ''' force-kills, through taskkill, every process whose image name is that of an .exe in that
    ''' folder (taskkill /IM takes an image name such as "App.exe", not a path). With the default
    ''' folder "C:\Taltedex_\exeSatBelsaRia\" and a file "App.exe" inside, the result is "App": the
    ''' folder text, which ends with its separator, is removed. An empty folder returns "", and a
    ''' missing folder throws, which every caller's Try swallows.
    ''' </summary>
    Private Function BuscarNomeExeMaIs_Brasil(pasta)
        Dim arquivos() As String
        Dim nomeDoArquivo As String
        Dim nomeBelsaRia As String = ""
        Dim sem_Pasta As String

        ' Only .exe files at the top level of the folder are listed; subfolders are not searched.
        arquivos = System.IO.Directory.GetFiles(pasta, "*.exe")

        For Each nomeDoArquivo In arquivos
            sem_Pasta = Replace(nomeDoArquivo, pasta, "")
            nomeBelsaRia = Replace(sem_Pasta, ".exe", "")

            KillExecutavel(nomeBelsaRia)
        Next

        Return nomeBelsaRia
    End Function

    Public Sub KillExecutavel(Executavel)
        ' /F forces termination and /IM matches by image name, so every running instance with that
        ' name is ended, not only ones this program started. The name is quoted so a name with
        ' spaces stays one argument.
        Dim info As New ProcessStartInfo("taskkill", "/F /IM """ & Executavel & ".exe""")

        info.WindowStyle = ProcessWindowStyle.Hidden
        Dim proc As New Process

        proc.StartInfo = info
        proc.Start()
        ' Waiting for taskkill to finish means the caller's process scan sees the state after the
        ' kill.
        proc.WaitForExit()
        proc.Dispose()
    End Sub

    ''' <summary>
    ''' Closes the SAT program in two passes: the lookup's taskkill ends it first, and the loop then
    ''' kills any process of that name still listed. If a Kill throws, for example on a process that
    ''' has already exited, the outer Catch ends the loop.
    ''' </summary>
    Public Sub FecharAplicativoSat(Pasta)
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = BuscarNomeExeMaIs_Brasil(My.Settings.PastaSatBelsaRia)

            For Each process As Process In Process.GetProcesses()
                ' ProcessName never holds a "\", so none is left in the name compared with it.
                If process.ProcessName = nomeAplicativo.Replace("\", "") Then ' I used this line of code to specify the process i needed to kill, ur welcome to edit..
                    process.Kill() 'And this line is used to kill the needed process..
                    contador = contador + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts Pasta &amp; name &amp; ".exe" hidden only when no process has that name. Unlike the
    ''' Monitorar methods, it kills nothing first and makes no follow-up pause or call.
    ''' </summary>
    Public Sub ReabrirAplicativo(Pasta, NomeAplicativoInformado)
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = NomeAplicativoInformado

            For Each process As Process In Process.GetProcesses()
                If process.ProcessName = nomeAplicativo Then
                    contador = contador + 1
                End If
            Next

            If contador = 0 Then
                Try
                    ' Pasta is joined to the name by plain concatenation, so Pasta ends with a
                    ' separator, as the folder settings do.
                    Dim Aplicativo As String = Pasta & nomeAplicativo & ".exe"

                    Dim PInfo As New ProcessStartInfo(Aplicativo)
                    PInfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(PInfo)
                Catch ex As Exception

                End Try

            End If

        Catch ex As Exception

        End Try
    End Sub


#End Region

#Region "Timer1"

    ''' <summary>
    ''' Shows the time and runs the daily restart schedule by comparing text. With HoraFim "01", SAT
    ''' is closed at 01:00:00 and started at 01:10:00, e-mail at 01:30:00 and 01:35:00, print at
    ''' 01:40:00 and 01:45:00. A step fires only on a tick whose shown second equals that time, so a
    ''' second with no tick skips it, and two ticks within the same second both fire it.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Try

            lblDataHora.Text = Now.ToString("dd/MM/yyyy HH:mm:ss")
            qtdTeste += 1

            Try

                'Reinciar o aplicativo do SatMaisbelsaRia
                If lblDataHora.Text = Now.ToString("dd/MM/yyyy") & " " & My.Settings.HoraFim & ":00:00" Then
                    ' Each step runs on its own background thread, so the taskkill and process
                    ' scans do not block the timer's UI thread.
                    FecharSat = New Threading.Thread(AddressOf FecharAplicativoSat)
                    FecharSat.IsBackground = True
                    FecharSat.Start()
                End If

                If lblDataHora.Text = Now.ToString("dd/MM/yyyy") & " " & My.Settings.HoraFim & ":10:00" Then
                    AbrirSat = New Threading.Thread(AddressOf MonitorarSat)
                    AbrirSat.IsBackground = True
                    AbrirSat.Start()
                    qtdTeste = 0
                End If

                'Reinciar o aplicativo do Email
                If lblDataHora.Text = Now.ToString("dd/MM/yyyy") & " " & My.Settings.HoraFim & ":30:00" Then
                    FecharEmail = New Threading.Thread(AddressOf FecharEmailBelsaRia)
                    FecharEmail.IsBackground = True
                    FecharEmail.Start()
                End If

                If lblDataHora.Text = Now.ToString("dd/MM/yyyy") & " " & My.Settings.HoraFim & ":35:00" Then
                    IniciarEmail = New Threading.Thread(AddressOf MonitorarEmail)
                    IniciarEmail.IsBackground = True
                    IniciarEmail.Start()
                End If


                'Reinciar o aplicativo da Impressão
                If lblDataHora.Text = Now.ToString("dd/MM/yyyy") & " " & My.Settings.HoraFim & ":40:00" Then
                    FecharImpressao = New Threading.Thread(AddressOf FecharImpressaoBelsaRia)
                    FecharImpressao.IsBackground = True
                    FecharImpressao.Start()
                End If

                If lblDataHora.Text = Now.ToString("dd/MM/yyyy") & " " & My.Settings.HoraFim & ":45:00" Then
                    IniciarImpressao = New Threading.Thread(AddressOf MonitorarImpressaoBelsaRia)
                    IniciarImpressao.IsBackground = True
                    IniciarImpressao.Start()
                End If

            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closes the print program the same way FecharAplicativoSat closes SAT, using the print folder
    ''' setting.
    ''' </summary>
    Public Sub FecharImpressaoBelsaRia()
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = BuscarNomeExeMaIs_Brasil(My.Settings.PastaImpressaoBelsaRia)

            For Each process As Process In Process.GetProcesses()
                If process.ProcessName = nomeAplicativo.Replace("\", "") Then ' I used this line of code to specify the process i needed to kill, ur welcome to edit..
                    process.Kill() 'And this line is used to kill the needed process..
                    contador = contador + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Closes the e-mail program the same way FecharAplicativoSat closes SAT, using the e-mail
    ''' folder setting.
    ''' </summary>
    Public Sub FecharEmailBelsaRia()
        Try
            Dim contador As Integer = 0
            Dim nomeAplicativo As String = BuscarNomeExeMaIs_Brasil(My.Settings.PastaEmailBelsaRia)

            For Each process As Process In Process.GetProcesses()
                If process.ProcessName = nomeAplicativo.Replace("\", "") Then ' I used this line of code to specify the process i needed to kill, ur welcome to edit..
                    process.Kill() 'And this line is used to kill the needed process..
                    contador = contador + 1
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region "Fechando em forma para Iniciar Aplicativo"

    ''' <summary>
    ''' Hides the window and drops it from the taskbar; a double-click on the tray icon is the way
    ''' back. The balloon tip is asked to show for 500 ms.
    ''' </summary>
    Private Sub MinimizarRelogio()
        Try
            Me.ShowInTaskbar = False
            Me.Hide()
            NotifyIcon1.ShowBalloonTip(500)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Try
            Me.Show()
            Me.ShowInTaskbar = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnMinimizar_Click(sender As Object, e As EventArgs) Handles btnMinimizar.Click
        MinimizarRelogio()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A user's close only minimizes to the tray: the program must keep running.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True
        ' Runs for every close reason; for closes other than the user's, the form is hidden and
        ' then still closes.
        MinimizarRelogio()
    End Sub

    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        MinimizarRelogio()
    End Sub

#End Region

#Region "Alterar Pastas de Aplicativos"

    Private Sub TableLayoutPanel2_Paint(sender As Object, e As PaintEventArgs) Handles TableLayoutPanel2.Paint

    End Sub


    ''' <summary>
    ''' Saves the chosen folder, then restarts the SAT program from it.
    ''' </summary>
    Private Sub BuscarPastaSat_Click(sender As Object, e As EventArgs) Handles BuscarPastaSat.Click
        Try
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The separator is added because the workers join folder and file name by plain
                ' concatenation.
                txtCaminhoSat.Text = FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar
                My.Settings.PastaSatBelsaRia = txtCaminhoSat.Text
                ' The setting is saved before the threads start, so both read the new folder. A
                ' program is closed only if its name matches an .exe in the new folder.
                My.Settings.Save()
                FecharSat = New Threading.Thread(AddressOf FecharAplicativoSat)
                FecharSat.IsBackground = True
                FecharSat.Start()

                ' This pause runs on the UI thread, so the window takes no input until the count
                ' reaches 10,000,000,000.
                Dim rep As Long = 1
                Do
                    rep = rep + 1
                Loop While rep <= 10000000000

                AbrirSat = New Threading.Thread(AddressOf MonitorarSat)
                AbrirSat.IsBackground = True
                AbrirSat.Start()

            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FolderBrowserDialog1_HelpRequest(sender As Object, e As EventArgs) Handles FolderBrowserDialog1.HelpRequest

    End Sub

    ''' <summary>
    ''' Same steps as BuscarPastaSat_Click, for the e-mail folder and its close and start workers.
    ''' </summary>
    Private Sub BuscarPastaEmail_Click(sender As Object, e As EventArgs) Handles BuscarPastaEmail.Click
        Try
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtCaminhoEmailbelsaRia.Text = FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar
                My.Settings.PastaEmailBelsaRia = txtCaminhoEmailbelsaRia.Text
                My.Settings.Save()
                FecharEmail = New Threading.Thread(AddressOf FecharEmailBelsaRia)
                FecharEmail.IsBackground = True
                FecharEmail.Start()

                Dim rep As Long = 1
                Do
                    rep = rep + 1
                Loop While rep <= 10000000000

                IniciarEmail = New Threading.Thread(AddressOf MonitorarEmail)
                IniciarEmail.IsBackground = True
                IniciarEmail.Start()

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same steps as BuscarPastaSat_Click, for the print folder and its close and start workers.
    ''' </summary>
    Private Sub BuscarPastaImpressao_Click(sender As Object, e As EventArgs) Handles BuscarPastaImpressao.Click
        Try
            If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtCaminhoImpressaoBelsaRia.Text = FolderBrowserDialog1.SelectedPath & IO.Path.DirectorySeparatorChar
                My.Settings.PastaImpressaoBelsaRia = txtCaminhoImpressaoBelsaRia.Text
                My.Settings.Save()
                FecharImpressao = New Threading.Thread(AddressOf FecharImpressaoBelsaRia)
                FecharImpressao.IsBackground = True
                FecharImpressao.Start()

                Dim rep As Long = 1
                Do
                    rep = rep + 1
                Loop While rep <= 10000000000

                IniciarImpressao = New Threading.Thread(AddressOf MonitorarImpressaoBelsaRia)
                IniciarImpressao.IsBackground = True
                IniciarImpressao.Start()

            End If
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region "Alterando Horas"

    Private Sub cbxHoraInicio_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxHoraInicio.SelectedIndexChanged
        Try
            ' Each selection is saved at once, with no check on the text.
            My.Settings.HoraInicio = cbxHoraInicio.Text
            My.Settings.Save()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub cbxHoraInicio_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbxHoraInicio.KeyPress
        Dim characters As String ' Guarda os caracteres permitidos 
        characters = ""
        ' characters is empty, so IndexOf returns -1 for every key and each keystroke is
        ' discarded; the hour can change only by picking from the list.
        If characters.IndexOf(e.KeyChar) = -1 Then ' Condição que verifica se é um caracter permitido e a partir daí é com você, ou permitir ou desabilitar o backspace via código 
            e.Handled = True
        End If
    End Sub

    Private Sub cboxHoraFim_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboxHoraFim.SelectedIndexChanged
        Try
            ' Timer1_Tick reads HoraFim from My.Settings on every tick, so a new hour takes effect
            ' on the next tick.
            My.Settings.HoraFim = cboxHoraFim.Text
            My.Settings.Save()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Discards every typed key, as cbxHoraInicio_KeyPress does, because the allowed set is empty.
    ''' </summary>
    Private Sub cboxHoraFim_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cboxHoraFim.KeyPress
        Dim characters As String ' Guarda os caracteres permitidos 
        characters = ""
        If characters.IndexOf(e.KeyChar) = -1 Then ' Condição que verifica se é um caracter permitido e a partir daí é com você, ou permitir ou desabilitar o backspace via código 
            e.Handled = True
        End If
    End Sub

#End Region

End Class
