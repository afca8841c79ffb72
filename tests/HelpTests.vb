Imports System.Reflection

Public Class HelpTests
    <Fact>
    Public Sub F1OpensTheHelpFileBesideTheProgram()
        ' An xdg-open first on the PATH notes what it is asked to open instead of opening a viewer.
        Dim dir = IO.Directory.CreateDirectory(IO.Path.GetFullPath("opener")).FullName
        Dim opener = IO.Path.Combine(dir, "xdg-open"), opened = IO.Path.Combine(dir, "opened.txt")
        IO.File.Delete(opened)
        ' The script writes its first argument into opened.txt, and chmod makes it executable.
        IO.File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > " & opened & vbLf)
        Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim path = Environment.GetEnvironmentVariable("PATH")
        ' Putting the folder first on PATH means this script is found before any real xdg-open.
        ' PATH is restored in Finally even when an assertion fails.
        Environment.SetEnvironmentVariable("PATH", dir & ":" & path)
        Try
            Ui.Run(Sub()
                       Dim form = Ui.Program()
                       Dim keyDown = GetType(FrmMain).GetMethod("frmMain_KeyDown", BindingFlags.NonPublic Or BindingFlags.Instance)
                       ' The handler is non-public, so it is called through reflection with an F1
                       ' key event. Empty asserts that no message box appeared.
                       Assert.Empty(Ui.Answering(DialogResult.OK, Sub() keyDown.Invoke(form, {form, New KeyEventArgs(Keys.F1)})))
                       ' The opener runs as a separate process, so the test polls for its output
                       ' file.
                       Assert.True(Ui.WaitFor(Function() IO.File.Exists(opened)))
                   End Sub)
            ' Trim drops the newline that echo adds.
            Assert.Equal(IO.Path.Combine(Application.StartupPath, "QUARINOR_programmer3.pdf"), IO.File.ReadAllText(opened).Trim())
        Finally
            Environment.SetEnvironmentVariable("PATH", path)
        End Try
    End Sub
End Class
