' Starts the RenvaTia stand-in (stubs/RenvaTiaApi) on 127.0.0.1:8732 with a data folder of its own,
' once for all the tests, points the add-in's service setting at it, and stops it at the end. (Under
' Mono the settings come from the runner's own .exe.config, so a config file of the tests is not read.)
Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class ServiceFixture
    Implements IDisposable

    Public Shared DataDir As String = Path.Combine(Path.GetTempPath(), "RenvaTiaTests" & Process.GetCurrentProcess().Id)
    Private oServer As Process

    Public Sub New()
        Dim sExe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../stubs/RenvaTiaApi/bin/Debug/net48/RenvaTiaApi.exe"))
        Dim oStart As New ProcessStartInfo("mono", """" & sExe & """ --port 8732 --data """ & DataDir & """")
        oStart.UseShellExecute = False
        oStart.RedirectStandardOutput = True
        oServer = Process.Start(oStart)
        BribeLio.My.MySettings.Default("BribeLio_WebReference_FAWAPI") = "http://127.0.0.1:8732/fawapi.asmx"
        Do Until oServer.StandardOutput.ReadLine().StartsWith("Listening")
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        oServer.Kill()
        Directory.Delete(DataDir, True)
    End Sub
End Class

<CollectionDefinition("Service")>
Public Class ServiceCollection
    Implements ICollectionFixture(Of ServiceFixture)
End Class

' Helpers shared by the tests: private members of the forms, and a clean start for the globals.
Public Module TestHelpers
    Public Function CallPrivate(ByVal oTarget As Object, ByVal sName As String, ParamArray oArgs() As Object) As Object
        Return oTarget.GetType().GetMethod(sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(oTarget, oArgs)
    End Function

    Public Function GetPrivate(ByVal oTarget As Object, ByVal sName As String) As Object
        Return oTarget.GetType().GetField("_" & sName, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(oTarget)
    End Function

    Public Sub LoggedOut(Optional ByVal bForgetLogin As Boolean = True)
        gsToken = ""
        gsUserName = ""
        If bForgetLogin Then SaveRegistryInfo(False, False, "")
        For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
            oForm.Close()
        Next
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).FirstOrDefault()
    End Function
End Module
