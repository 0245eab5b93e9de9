' Shared by the tests: they all use the one My.Settings of the test process, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Each test gets its own temporary folder; the stand-in programs started in it are ended, the folder
''' is removed and the window the program made is let go after the test.
''' </summary>
Public MustInherit Class Testes
    Implements IDisposable

    Protected ReadOnly Base As String = IO.Path.Combine(IO.Path.GetTempPath(), "csbr-" & IO.Path.GetRandomFileName())
    ''' <summary>Today's date as the renames write it.</summary>
    Protected Shared ReadOnly Property Data As String
        Get
            Return Now.ToString("ddMMyyyy")
        End Get
    End Property
    Friend Shared ReadOnly Configuracao As MySettings = MySettings.Default

    ''' <summary>A new folder, ending with its separator, holding the stand-in under each name & ".exe".</summary>
    Protected Function Pasta(ParamArray Nomes() As String) As String
        Dim Caminho = IO.Path.Combine(Base, IO.Path.GetRandomFileName()) & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(Caminho)
        For Each Nome In Nomes
            IO.File.Copy(IO.Path.Combine(AppContext.BaseDirectory, "ProgramaMonitorado"), Caminho & Nome & ".exe")
        Next
        Return Caminho
    End Function

    ''' <summary>
    ''' True when a live process runs an .exe whose path starts with Inicio (as its command, or as
    ''' mono's argument); a process that was just started is given two seconds to show it.
    ''' </summary>
    Protected Shared Function Rodando(Inicio As String) As Boolean
        For Tentativa = 1 To 20
            For Each d In IO.Directory.GetDirectories("/proc")
                Try
                    Dim Argumentos = IO.File.ReadAllText(d & "/cmdline").Split(ChrW(0))
                    If Argumentos.Take(2).Any(Function(a) a.StartsWith(Inicio)) AndAlso Not IO.File.ReadAllText(d & "/stat").Contains(") Z ") Then Return True
                Catch ex As Exception
                End Try
            Next
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Protected Shared Function Chamar(Objeto As Object, Nome As String, ParamArray Argumentos() As Object) As Object
        Return Objeto.GetType().GetMethod(Nome, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Objeto, Argumentos)
    End Function

    ''' <summary>The thread that the window keeps in its field Nome.</summary>
    Protected Shared Function Linha(Janela As Form1, Nome As String) As Threading.Thread
        Return CType(GetType(Form1).GetField(Nome, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Janela), Threading.Thread)
    End Function

    ''' <summary>Waits for every thread that the window has started.</summary>
    Protected Shared Sub Aguardar(Janela As Form1)
        For Each Nome In {"IniciarSat", "FecharSat", "AbrirSat", "FecharEmail", "IniciarEmail", "FecharImpressao", "IniciarImpressao"}
            Dim Fio = Linha(Janela, Nome)
            If Fio IsNot Nothing Then Fio.Join()
        Next
    End Sub

    Protected Shared Sub Executar(Programa As String, Argumentos As String)
        Process.Start(New ProcessStartInfo(Programa, Argumentos) With {.UseShellExecute = False}).WaitForExit()
    End Sub

    ''' <summary>
    ''' Lets go of the window so that the next test gets a new one. It is hidden and stopped, not
    ''' disposed: under Mono a disposed window that was shown still gets messages, and they throw.
    ''' </summary>
    Protected Shared Sub Largar()
        Dim Janela = MyProject.Forms.m_Form1
        If Janela Is Nothing Then Return
        Janela.Timer1.Enabled = False
        Janela.NotifyIcon1.Visible = False
        Janela.Hide()
        MyProject.Forms.m_Form1 = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Largar()
        Executar("pkill", "-f " & Base)
        If IO.Directory.Exists(Base) Then IO.Directory.Delete(Base, True)
    End Sub
End Class
