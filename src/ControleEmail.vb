''' <summary>
''' Keeps the e-mail program in the PastaEmailBelsaRia folder running. Paths are built by appending
''' a bare name to that setting, so the setting must end with a path separator.
''' </summary>
Module ControleEmail

#Region "Email BelsaRia"

    ''' <summary>
    ''' Lists every .exe directly in pasta and turns each path into a bare name by removing the
    ''' folder text and ".exe", so "Envio.exe" gives "Envio". Only the last name enumerated is
    ''' returned, and an empty folder returns an empty string. Callers compare the result with
    ''' Process.ProcessName, which has no extension.
    ''' </summary>
    Public Function BuscarNomeAplicativos_Em_PastaEmail(ByVal pasta)
        Dim NomeAplicativo As String = ""
        For Each arquivo As String In IO.Directory.GetFiles(pasta, "*.exe")
            ' Replace removes every occurrence, so the folder text must not appear a second time
            ' inside the file name.
            Dim strAux As String = Replace(arquivo, pasta, "")
            NomeAplicativo = Replace(strAux, ".exe", "")
            ' Each listed program is passed to KillExecutavel before the loop moves on, so the
            ' listing also runs taskkill once per file.
            KillExecutavel(Replace(arquivo, ".exe", ""))
        Next
        Return NomeAplicativo
    End Function

    Private Sub RenomearAplicativoEmailbelsaRia(ByVal NomeAplicativo)
        Try
            Dim NomeOriginal As String = NomeAplicativo
            ' NomeOriginal keeps the full name for the source path, while NomeAplicativo becomes
            ' the prefix of the new name. A name of five or fewer characters is kept whole.
            If NomeAplicativo.Length > 5 Then NomeAplicativo = NomeAplicativo.Substring(0, 5)
            Dim VerificarVezes As Integer = 0

            Dim Data As String = Now.ToString("ddMMyyyy")
            ' The new name is the prefix plus day, month and four-digit year, so "EnvioEmail"
            ' becomes "Envio" followed by eight digits. Only a name is passed, so the file stays
            ' in its folder. Any exception, such as a target that already exists, goes to the
            ' outer Catch and ends the method.
            My.Computer.FileSystem.RenameFile(My.Settings.PastaEmailBelsaRia & NomeOriginal & ".exe", NomeAplicativo & Data & ".exe")

            ' Listing again picks up the dated name just written. The program starts hidden only
            ' if no running process has that name.
            NomeAplicativo = BuscarNomeAplicativos_Em_PastaEmail(My.Settings.PastaEmailBelsaRia)
            For Each p As Process In Process.GetProcesses
                If p.ProcessName = NomeAplicativo Then
                    VerificarVezes = VerificarVezes + 1
                End If
            Next
            If VerificarVezes = 0 Then
                Try
                    Dim appfile As String = My.Settings.PastaEmailBelsaRia & NomeAplicativo & ".exe"
                    Dim startinfo As New ProcessStartInfo(appfile)
                    startinfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(startinfo)

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub VerificarEmailbelsaRiaDepoisTempoEspera()
        Try
            Dim VerificarVezes As Integer = 0
            Dim NomeAplicativo As String
            NomeAplicativo = BuscarNomeAplicativos_Em_PastaEmail(My.Settings.PastaEmailBelsaRia)
            For Each p As Process In Process.GetProcesses
                If p.ProcessName = NomeAplicativo Then
                    VerificarVezes = VerificarVezes + 1
                End If
            Next
            If VerificarVezes = 0 Then
                ' The rename step may start the renamed copy itself. The inner Try below keeps a
                ' failed start from reaching the outer Catch.
                RenomearAplicativoEmailbelsaRia(NomeAplicativo)

                Try
                    Dim appfile As String = My.Settings.PastaEmailBelsaRia & NomeAplicativo & ".exe"
                    Dim startinfo As New ProcessStartInfo(appfile)
                    startinfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(startinfo)

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only the listing uses Pasta. Rename and start use PastaEmailBelsaRia, so both must name the
    ''' same folder.
    ''' </summary>
    Private Sub VerificarEmailbelsaRia(ByVal Pasta)
        Try
            Dim VerificarVezes As Integer = 0
            Dim NomeAplicativo As String
            NomeAplicativo = BuscarNomeAplicativos_Em_PastaEmail(Pasta)
            For Each p As Process In Process.GetProcesses
                If p.ProcessName = NomeAplicativo Then
                    VerificarVezes = VerificarVezes + 1
                End If
            Next
            If VerificarVezes = 0 Then
                Dim Data As String = Now.ToString("ddMMyyyy")
                ' Cut to five characters, as in RenomearAplicativoEmailbelsaRia, so that a dated name
                ' is not dated again.
                My.Computer.FileSystem.RenameFile(My.Settings.PastaEmailBelsaRia & NomeAplicativo & ".exe", Left(NomeAplicativo, 5) & Data & ".exe")

                ' The rename changed the file name, so the folder is listed again before the start
                ' path is built.
                NomeAplicativo = BuscarNomeAplicativos_Em_PastaEmail(Pasta)

                Try
                    Dim appfile As String = My.Settings.PastaEmailBelsaRia & NomeAplicativo & ".exe"
                    Dim startinfo As New ProcessStartInfo(appfile)
                    startinfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(startinfo)
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception

        End Try
    End Sub
#End Region
    Private Sub KillExecutavel(ByVal Executavel)

        ' Quotes keep a name with spaces as one taskkill argument, and /F forces the end.
        Dim startinfo As New ProcessStartInfo("taskkill", "/F /IM """ & Executavel & ".exe""")
        startinfo.WindowStyle = ProcessWindowStyle.Hidden
        Dim prc As New Process
        prc.StartInfo = startinfo
        prc.Start()
        ' Waiting makes each kill finish before the caller lists further files or counts
        ' processes.
        prc.WaitForExit()
        prc.Dispose()

    End Sub
End Module
