' The start and the ending through the program's own process, as a user drives it: the ending
' paths call End, which would end the test host too.
Public Class TestProcesso
    Implements IDisposable
    ' A display of its own, apart from the test host's forms, which carry the same titles.
    Private ReadOnly Schermo As Process = Process.Start(New ProcessStartInfo("Xvfb", "-displayfd 1 -screen 0 1280x1024x24") With {.UseShellExecute = False, .RedirectStandardOutput = True})
    Private ReadOnly Display As String = ":" & Schermo.StandardOutput.ReadLine()

    Private Function Avvia() As Process
        Dim Info As New ProcessStartInfo("mono", """" & Path.Combine(Programma, "ExportASP.exe") & """") With {.UseShellExecute = False}
        Info.EnvironmentVariables("PATH") = Visori & ":" & Environment.GetEnvironmentVariable("PATH")
        Info.EnvironmentVariables("DISPLAY") = Display
        Return Process.Start(Info)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Schermo.Kill()
    End Sub

    ''' <summary>Waits for a window whose title is Titolo and gives it the focus.</summary>
    Private Sub Finestra(Titolo As String)
        For Prova = 1 To 60
            Dim Cerca = Xdotool("search --sync --onlyvisible --name """ & Titolo & """ windowfocus --sync")
            If Cerca.WaitForExit(2000) AndAlso Cerca.ExitCode = 0 Then Threading.Thread.Sleep(500) : Exit Sub
            If Not Cerca.HasExited Then Cerca.Kill()
        Next
        Throw New TimeoutException(Titolo)
    End Sub

    Private Sub Tasti(Testo As String)
        Xdotool(Testo).WaitForExit()
    End Sub

    Private Function Xdotool(Argomenti As String) As Process
        Dim Info As New ProcessStartInfo("xdotool", Argomenti) With {.UseShellExecute = False}
        Info.EnvironmentVariables("DISPLAY") = Display
        Return Process.Start(Info)
    End Function

    <Fact>
    Public Sub Avvio_AnnullaIlDialogo_SalutaEFinisce()
        Dim P = Avvia()
        Try
            Finestra("Apri il Database")
            Tasti("key Escape")
            Finestra("^OK$")
            Tasti("key Return")
            Assert.True(P.WaitForExit(20000))
        Finally
            If Not P.HasExited Then P.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub CaricatoIlDatabase_ChiudiEdEscFinisconoIlProgramma()
        Dim Db = NuovoDatabase()
        For Each Uscita In {"key Escape", "Chiudi"}
            Dim P = Avvia()
            Try
                Finestra("Apri il Database")
                Tasti("type --delay 20 """ & Db & """")
                Tasti("key Return")
                Finestra("Compilato il")
                If Uscita = "Chiudi" Then
                    ' the menu item "Chiudi", third on the menu bar
                    Tasti("search --onlyvisible --name ""Compilato il"" mousemove --window %1 310 16 click 1")
                Else
                    Tasti(Uscita)
                End If
                Assert.True(P.WaitForExit(20000), Uscita)
            Finally
                If Not P.HasExited Then P.Kill()
            End Try
        Next
    End Sub
End Class
