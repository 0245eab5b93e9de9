''' <summary>
''' Keeps the printing program in the PastaImpressaoBelsaRia folder running. That setting must end
''' with a path separator because names are appended to it directly.
''' </summary>
Module ControleImpressaobelsaRia

#Region "Impressão BelsaRia"
    ''' <summary>
    ''' Collects the bare names of the .exe files in pasta by removing the folder text and ".exe",
    ''' so "Imprime.exe" gives "Imprime". Only the last file enumerated decides the result, and a
    ''' folder with no .exe returns an empty string.
    ''' </summary>
    Public Function BuscarNomeAplicativos_Em_PastaImpressao(ByVal pasta)
        Dim NomeAplicativo As String = ""
        For Each arquivo As String In IO.Directory.GetFiles(pasta, "*.exe")
            Dim strAux As String = Replace(arquivo, pasta, "")
            NomeAplicativo = Replace(strAux, ".exe", "")
            ' The full path without its extension goes to KillExecutavel, which adds ".exe" back
            ' and waits for taskkill to exit.
            KillExecutavel(Replace(arquivo, ".exe", ""))
        Next
        Return NomeAplicativo
    End Function

    Private Sub RenomearAplicativoImpressao(ByVal NomeAplicativo)
        Try
            Dim NomeOriginal As String = NomeAplicativo
            ' The original name is still needed to find the file. The shortened one is only the
            ' prefix of the dated name, and names of five characters or fewer stay unchanged.
            If NomeAplicativo.Length > 5 Then NomeAplicativo = NomeAplicativo.Substring(0, 5)
            Dim VerificarVezes As Integer = 0

            ' The format gives eight digits: two for the day, two for the month and four for the
            ' year.
            Dim Data As String = Now.ToString("ddMMyyyy")
            ' Only the new file name is given, so the renamed file stays in
            ' PastaImpressaoBelsaRia.
            My.Computer.FileSystem.RenameFile(My.Settings.PastaImpressaoBelsaRia & NomeOriginal & ".exe", NomeAplicativo & Data & ".exe")
            ' The folder is listed again to learn the dated name. That name is compared with every
            ' running process, and the program starts hidden only when the count is still zero.
            NomeAplicativo = BuscarNomeAplicativos_Em_PastaImpressao(My.Settings.PastaImpressaoBelsaRia)
            For Each p As Process In Process.GetProcesses
                If p.ProcessName = NomeAplicativo Then
                    VerificarVezes = VerificarVezes + 1
                End If
            Next
            If VerificarVezes = 0 Then
                Try
                    Dim appfile As String = My.Settings.PastaImpressaoBelsaRia & NomeAplicativo & ".exe"
                    Dim startinfo As New ProcessStartInfo(appfile)
                    startinfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(startinfo)

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VerificarImpressaoDepoisTempoEspera()
        Try
            Dim VerificarVezes As Integer = 0
            Dim NomeAplicativo As String
            ' The name found here is compared exactly with each process name. Any running match
            ' skips both the rename and the start.
            NomeAplicativo = BuscarNomeAplicativos_Em_PastaImpressao(My.Settings.PastaImpressaoBelsaRia)
            For Each p As Process In Process.GetProcesses
                If p.ProcessName = NomeAplicativo Then
                    VerificarVezes = VerificarVezes + 1
                End If
            Next
            If VerificarVezes = 0 Then
                ' If the rename throws, its own Catch absorbs it and this method still goes on to
                ' the start attempt.
                RenomearAplicativoImpressao(NomeAplicativo)

                Try
                    ' The path uses the name found before the rename step, and a start that fails
                    ' is caught by the inner Try.
                    Dim appfile As String = My.Settings.PastaImpressaoBelsaRia & NomeAplicativo & ".exe"
                    Dim startinfo As New ProcessStartInfo(appfile)
                    startinfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(startinfo)

                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    Public Sub VerificarImpressaoBelsaRia()
        Try
            Dim VerificarVezes As Integer = 0
            Dim NomeAplicativo As String
            ' Listing here also passes each executable in the folder to KillExecutavel before
            ' processes are counted.
            NomeAplicativo = BuscarNomeAplicativos_Em_PastaImpressao(My.Settings.PastaImpressaoBelsaRia)
            For Each p As Process In Process.GetProcesses
                If p.ProcessName = NomeAplicativo Then
                    VerificarVezes = VerificarVezes + 1
                End If
            Next
            ' Rename and restart happen only when nothing with that name is running. The name is cut
            ' to five characters, as in RenomearAplicativoImpressao, so that a dated name is not
            ' dated again.
            If VerificarVezes = 0 Then
                Dim Data As String = Now.ToString("ddMMyyyy")
                My.Computer.FileSystem.RenameFile(My.Settings.PastaImpressaoBelsaRia & NomeAplicativo & ".exe", Left(NomeAplicativo, 5) & Data & ".exe")

                ' The folder is listed again because the rename above changed the name the start
                ' path is built from.
                NomeAplicativo = BuscarNomeAplicativos_Em_PastaImpressao(My.Settings.PastaImpressaoBelsaRia)

                Try
                    Dim appfile As String = My.Settings.PastaImpressaoBelsaRia & NomeAplicativo & ".exe"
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

        ' The name is quoted so that a path with spaces stays one argument, and /F forces the end.
        Dim startinfo As New ProcessStartInfo("taskkill", "/F /IM """ & Executavel & ".exe""")
        startinfo.WindowStyle = ProcessWindowStyle.Hidden
        Dim prc As New Process
        prc.StartInfo = startinfo
        prc.Start()
        ' Waiting keeps the kill in step with the caller, so counting and renaming happen only
        ' after taskkill has exited. Its exit code is never read.
        prc.WaitForExit()
        prc.Dispose()

    End Sub
End Module
