''' <summary>
''' The daily schedule of Timer1_Tick, on the built program as a user starts it, under faketime
''' (libfaketime) a few seconds before the hour, with its settings in a user.config under its own HOME.
''' </summary>
Public Class AgendaTestes
    Inherits Testes

    Private Shared ReadOnly Programa As String = IO.Path.Combine(AppContext.BaseDirectory, "ControleServidorBelsaRia.exe")

    ''' <summary>Starts the program with HOME at Casa and the clock at Inicio (faketime's -f form).</summary>
    Private Shared Sub Iniciar(Casa As String, Inicio As String)
        Dim Info As New ProcessStartInfo("faketime", "-f """ & Inicio & """ mono """ & Programa & """") With {.UseShellExecute = False}
        Info.EnvironmentVariables("HOME") = Casa
        Process.Start(Info)
    End Sub

    <Fact>
    Sub AtHoraFim_ClosesTheSatProgramAtZeroAndStartsItAtTen()
        Dim Casa = Pasta()
        Dim Sat = Pasta("SATBR")
        ' A first start writes the defaults (HoraFim "01"); the SAT folder is then pointed at Sat.
        Iniciar(Casa, "+0")
        Dim Arquivos() As String = {}
        While Arquivos.Length = 0
            Threading.Thread.Sleep(500)
            Arquivos = IO.Directory.GetFiles(Casa, "user.config", IO.SearchOption.AllDirectories)
        End While
        Threading.Thread.Sleep(500)
        Executar("pkill", "-f " & Programa)
        IO.File.WriteAllText(Arquivos(0), IO.File.ReadAllText(Arquivos(0)).Replace("C:\Taltedex_\exeSatBelsaRia\", Sat))

        Try
            ' The start-up sequence has left the program running well before 01:00:00.
            Iniciar(Casa, "@2026-12-14 00:59:30")
            Threading.Thread.Sleep(27000)
            Assert.True(Rodando(Sat & "SATBR.exe"))
            Threading.Thread.Sleep(8000)
            Assert.False(Rodando(Sat))
            Executar("pkill", "-f " & Programa)

            Iniciar(Casa, "@2026-12-14 01:09:30")
            Threading.Thread.Sleep(25000)
            Executar("pkill", "-f " & Sat)
            Assert.False(Rodando(Sat))
            Threading.Thread.Sleep(8000)
            Assert.True(Rodando(Sat & "SATBR.exe"))
        Finally
            Executar("pkill", "-f " & Programa)
        End Try
    End Sub
End Class
