Imports System.Diagnostics.Process

Module Buscar_Nome_Aplicativos_Em_Pastas
    Function BuscarNomeAplicativos_Em_Pasta(ByVal pasta)
        Dim NomeAplicativo As String
        NomeAplicativo = ""
        For Each NomeArquivo As String In IO.Directory.GetFiles(pasta, "*.exe")
            Dim SemPasta As String
            SemPasta = Replace(NomeArquivo, pasta, "")
            NomeAplicativo = Replace(SemPasta, ".exe", "")
            KillExecutavel(Replace(NomeArquivo, ".exe", ""))
        Next
        ' Returns the name of the last .exe listed, without extension, or "" when the folder has
        ' none; every .exe found is killed on the way.
        Return NomeAplicativo
    End Function

    Public Sub RenomearAplicativo(ByVal NomeAplicativo)
        Try
            ' The name is cut to five characters, so the file ABCDEddMMyyyy.exe is renamed to ABCDE
            ' with today's date.
            Dim NomeOriginal As String = NomeAplicativo
            If NomeAplicativo.Length > 5 Then
                NomeAplicativo = NomeAplicativo.Substring(0, 5)
            End If
            Dim Contador As Integer
            Contador = 0
            Dim Data As String
            Data = Now.ToString("ddMMyyyy")
            ' The target is a bare file name, not a path; if it already exists, RenameFile throws
            ' and the outer Catch skips the restart.
            My.Computer.FileSystem.RenameFile(My.Settings.PastaSatBelsaRia & NomeOriginal & ".exe", NomeAplicativo & Data & ".exe")
            NomeAplicativo = BuscarNomeAplicativos_Em_Pasta(My.Settings.PastaSatBelsaRia)

            For Each Processo As Process In Process.GetProcesses
                If Processo.ProcessName = NomeAplicativo Then
                    Contador = Contador + 1
                End If
            Next
            If Contador = 0 Then
                Try
                    Dim caminhoApp As String
                    caminhoApp = My.Settings.PastaSatBelsaRia & NomeAplicativo & ".exe"
                    Dim pInfo As New ProcessStartInfo(caminhoApp)

                    pInfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(pInfo)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    Public Sub VerificarSatBelsaRiaDepoisTempoEspera()
        Try
            Dim Contador As Integer
            Contador = 0
            Dim AplicativoOff As String
            AplicativoOff = BuscarNomeAplicativos_Em_Pasta(My.Settings.PastaSatBelsaRia)
            Dim Processo As Process
            For Each Processo In Process.GetProcesses
                If Processo.ProcessName = AplicativoOff Then
                    Contador = Contador + 1
                End If
            Next
            If Contador = 0 Then
                RenomearAplicativo(AplicativoOff)
                Try
                    Dim caminhoApp As String
                    caminhoApp = My.Settings.PastaSatBelsaRia & AplicativoOff & ".exe"
                    Dim pInfo As New ProcessStartInfo(caminhoApp)

                    pInfo.WindowStyle = ProcessWindowStyle.Hidden
                    Process.Start(pInfo)
                Catch ex As Exception
                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub KillExecutavel(ByVal Executavel)
        Dim info As New ProcessStartInfo("taskkill", "/F /IM " & Executavel & ".exe")
        info.WindowStyle = ProcessWindowStyle.Hidden
        Dim proc As New Process()
        proc.StartInfo = info
        proc.Start()
        ' Waits so the kill finishes before the caller renames or restarts anything.
        proc.WaitForExit()
        proc.Dispose()
    End Sub
End Module
