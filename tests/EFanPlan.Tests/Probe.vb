Imports System.Reflection
Public Class Probe
    <Fact>
    Public Sub Args()
        Dim asm As Assembly = GetType(EFanPlan.frmMain).Assembly
        Dim fl As BindingFlags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance
        Activator.CreateInstance(asm.GetType("EFanPlan.Ini"), True)
        Dim app As Object = asm.GetType("EFanPlan.My.MyProject").GetProperty("Application", fl).GetValue(Nothing)
        Dim info As Object = app.GetType().GetProperty("Info").GetValue(app)
        Dim s As String = "DIR=" & info.DirectoryPath & vbLf & "NAME=" & info.AssemblyName & vbLf & "TITLE=" & info.Title & vbLf & "VER=" & info.Version.ToString() & vbLf & "ENTRY=" & If(Assembly.GetEntryAssembly() Is Nothing, "null", Assembly.GetEntryAssembly().Location) & vbLf & "LOC=" & asm.Location & vbLf & "CB=" & asm.CodeBase & vbLf
        s &= "LAD=" & Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & vbLf & "PERS=" & Environment.GetFolderPath(Environment.SpecialFolder.Personal) & vbLf & "PROC=" & Process.GetCurrentProcess().ProcessName & vbLf & "LANG=" & Environment.GetEnvironmentVariable("LANG") & " DEF=" & Text.Encoding.Default.WebName
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", "/tmp/xx")
        Environment.SetEnvironmentVariable("HOME", "/tmp/yy")
        s &= vbLf & "LAD2=" & Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & vbLf & "PERS2=" & Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        IO.File.WriteAllText("/tmp/launcher/probe.txt", s)
    End Sub
End Class
