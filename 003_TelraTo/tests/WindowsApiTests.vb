Imports System.Diagnostics
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports TelraTo

''' <summary>
''' /Install and /AdmInstall against the stand-in firewall (stubs/firewall); the alarm sound thread
''' and the clipboard over the Windows stand-in (stubs/native/win32_stub.c). Each test keeps the
''' firewall's rules and the stand-in's log in files of its own.
''' </summary>
Public Class WindowsApiTests
    Implements IDisposable

    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "telrato-win-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Store As String = Path.Combine(Dir, "rules.txt")
    Private ReadOnly Log As String = Path.Combine(Dir, "win32.log")

    Public Sub New()
        Directory.CreateDirectory(Dir)
        Environment.SetEnvironmentVariable("FWSTANDIN_STORE", Store)
        Environment.SetEnvironmentVariable("WIN32STUB_LOG", Log)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Environment.SetEnvironmentVariable("FWSTANDIN_STORE", Nothing)
        Environment.SetEnvironmentVariable("FWSTANDIN_REFUSE", Nothing)
        Environment.SetEnvironmentVariable("WIN32STUB_LOG", Nothing)
        Directory.Delete(Dir, True)
    End Sub

    Private Function Listed(ByVal App As String) As Boolean
        For Each r As FirewallStandIn.FwRule In New FirewallStandIn.FwPolicy2().Rules
            If r.ApplicationName = App AndAlso r.Name = "MAINTraq RealTime" AndAlso r.Enabled Then Return True
        Next
        Return False
    End Function

    <Fact>
    Public Sub BothSwitchesAddTheProgram()
        Assert.Equal(0, FormMain.Main(New String() {"/AdmInstall"}))
        Assert.True(Listed(Application.ExecutablePath))
        File.Delete(Store)
        Assert.Equal(0, FormMain.Main(New String() {"/Install"}))
        Assert.True(Listed(Application.ExecutablePath))
    End Sub

    <Fact>
    Public Sub AdmInstallReturns2000WhenRefused()
        Environment.SetEnvironmentVariable("FWSTANDIN_REFUSE", "1")
        Assert.Equal(2000, FormMain.Main(New String() {"/AdmInstall"}))
        Environment.SetEnvironmentVariable("FWSTANDIN_REFUSE", Nothing)
        File.WriteAllText(Path.Combine(Dir, "file"), "")
        Environment.SetEnvironmentVariable("FWSTANDIN_STORE", Path.Combine(Dir, "file", "rules.txt"))   ' not writable
        Assert.Equal(2000, FormMain.Main(New String() {"/AdmInstall"}))
        Environment.SetEnvironmentVariable("FWSTANDIN_STORE", Store)
        Assert.False(File.Exists(Store))
    End Sub

    ''' <summary>
    ''' Run as the user runs it: /Install elevates (ShellExecuteEx "runas" starts TelraTo.exe
    ''' /AdmInstall), waits for it, and shows its exit code in the message box.
    ''' </summary>
    <Fact>
    Public Sub InstallRefusedShowsTheElevatedExitCode()
        Dim Exe As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "TelraTo.exe")
        Dim Psi As New ProcessStartInfo("mono", """" & Exe & """ /Install")
        Psi.UseShellExecute = False
        Psi.EnvironmentVariables("FWSTANDIN_REFUSE") = "1"
        Using P As Process = Process.Start(Psi)
            Assert.True(P.WaitForExit(60000))
            Assert.Equal(0, P.ExitCode)
        End Using
        Dim Text As String = File.ReadAllText(Log)
        Assert.Contains("MessageBox [MAINTraq RealTime 13.0]: No se pudo configurar el firewall adecuadamente", Text)
        Assert.Contains("Codigo de error: 2000", Text)
        Assert.False(File.Exists(Store))
    End Sub

    <DllImport("libwin32stub.so")>
    Private Shared Function IsClipboardFormatAvailable(ByVal Format As Integer) As Boolean
    End Function

    ''' <summary>Copying a chart leaves an enhanced metafile (14) on the stand-in's clipboard.</summary>
    <Fact>
    Public Sub CopyingAChartFillsTheClipboard()
        Using D As New DTendencias
            D.Size = New Drawing.Size(600, 400)
            D.CopiarGrafico(False)
        End Using
        Assert.True(IsClipboardFormatAvailable(14))
    End Sub

    ''' <summary>
    ''' The sound thread sounds every 2 s while an alarm sounds (the sound and the beep), not while
    ''' silenced, again when the silence ends, and ends at AlarmaSonoraEnd.
    ''' </summary>
    <Fact>
    Public Sub SoundThreadBeepsAndStops()
        Dim F As New FormMain
        Dim Flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic
        GetType(FormMain).GetField("m_AlarmaSoundEnable", Flags).SetValue(F, True)
        GetType(FormMain).GetField("m_AlarmaBeepEnable", Flags).SetValue(F, True)
        GetType(FormMain).GetField("m_AlarmaSonar", Flags).SetValue(F, True)
        GetType(FormMain).GetMethod("AlarmaSonoraInit", Flags).Invoke(F, Nothing)
        Threading.Thread.Sleep(1800)                                                  ' tick at 1 s
        GetType(FormMain).GetField("m_AlarmaSilenciada", Flags).SetValue(F, True)
        Threading.Thread.Sleep(2000)                                                  ' tick at 3 s
        GetType(FormMain).GetField("m_AlarmaSilenciada", Flags).SetValue(F, False)
        Threading.Thread.Sleep(2000)                                                  ' tick at 5 s
        GetType(FormMain).GetMethod("AlarmaSonoraEnd", Flags).Invoke(F, Nothing)
        Threading.Thread.Sleep(2500)
        Assert.Equal(New String() {"MessageBeep: 0", "Beep: 780 Hz, 250 ms", "MessageBeep: 0", "Beep: 780 Hz, 250 ms"}, File.ReadAllLines(Log))
        F.Dispose()
    End Sub

End Class
