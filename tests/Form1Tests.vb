Imports System.Collections.Generic
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Drives the real Form1 through its buttons. Each test runs in a new current folder, where files
''' are planted under the literal Windows names that Mono reads as plain file names. The tests
''' share the process's current folder and registry, so they stay in this one class.
''' </summary>
Public Class Form1Tests
    Implements IDisposable

    Private Const ProfileList As String = "SOFTWARE\Microsoft\Windows NT\CurrentVersion\ProfileList"
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly form As New RalneNex.Form1()

    Shared Sub New()
        ' Mono reads MONO_REGISTRY_PATH at the first registry access, so it is set before any
        ' test runs, on a copy that the error-path test may change.
        Dim registryCopy As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        My.Computer.FileSystem.CopyDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..\..\..\..\stubs\registry".Replace("\"c, Path.DirectorySeparatorChar)), registryCopy)
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", registryCopy)
    End Sub

    Public Sub New()
        Directory.CreateDirectory(folder)
        Environment.CurrentDirectory = folder
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each open As Form In New List(Of Form)(Application.OpenForms.Cast(Of Form)())
            open.Close()
        Next
        form.Dispose()
        Environment.CurrentDirectory = Path.GetTempPath()
        Directory.Delete(folder, True)
    End Sub

    Private Shared Sub Plant(ByVal ParamArray names() As String)
        For Each name As String In names
            File.WriteAllText(name, "")
        Next
    End Sub

    Private Function Items() As String()
        Return CType(form.Controls("ListBox1"), ListBox).Items.Cast(Of String)().ToArray()
    End Function

    Private Function Bar() As Integer
        Return CType(form.Controls("ProgressBar1"), ProgressBar).Value
    End Function

    ''' <summary>Clicks the button and returns the title of each message box it shows, in order,
    ''' with the bar's value at the time the box was open; each box is closed as it is seen.</summary>
    Private Function Click(ByVal button As String) As List(Of String)
        Dim boxes As New List(Of String)
        Using watcher As New Timer()
            watcher.Interval = 50
            AddHandler watcher.Tick,
                Sub()
                    For Each open As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                        If open IsNot form Then
                            boxes.Add(open.Text & " @" & Bar())
                            open.Close()
                        End If
                    Next
                End Sub
            watcher.Start()
            CType(form.Controls(button), Button).PerformClick()
        End Using
        Return boxes
    End Function

    <Fact>
    Public Sub VirusAndSpywareScanListsEachCheckThatFindsItsFileInCheckOrder()
        ' A profile path names the account that runs the scan.
        Dim temp As String = "C:\Users\" & Environment.UserName & "\AppData\Local\Temp\lsass.exe"
        Plant("C:\WINDOWS\srpira1250675331.exe", "C:\WINDOWS\system32\winupdate86.exe", "C:\WINDOWS\svcr.exe", "C:\Program Files\PC_Antispyware2010\pthreadVC2.dll", temp)

        Dim boxes As List(Of String) = Click("Button1")

        Assert.Equal({"Trojan", "Rogue Software (HomeAntiVirus2010)", "Virus", "Trojan Agent - " & temp, "Spyware - C:\WINDOWS\srpira1250675331.exe", "Rogue Software (PC Anti-Spyware 2010 - C:\Program Files\PC_Antispyware2010\pthreadVC2.dll"}, Items())
        Assert.Equal(100, Bar())
        Assert.Single(boxes)
        Assert.DoesNotContain("Error!", boxes(0))
    End Sub

    <Fact>
    Public Sub VirusAndSpywareScanWithoutProfileListShowsErrorThenCompletionAndChecksNoFile()
        Plant("C:\WINDOWS\svcr.exe")
        Registry.LocalMachine.DeleteSubKeyTree(ProfileList)
        Try
            Dim boxes As List(Of String) = Click("Button1")

            Assert.Empty(Items())
            Assert.Equal(0, Bar())
            Assert.Equal(2, boxes.Count)
            Assert.Equal("Error! @0", boxes(0))
            Assert.NotEqual("Error! @0", boxes(1))
        Finally
            Registry.LocalMachine.CreateSubKey(ProfileList).Close()
        End Try
    End Sub

    <Fact>
    Public Sub AdwareScanListsFoundCookieAndFolderAndAppendsOnEveryClick()
        ' The cookie sits in the profile of the account that runs the scan, under its name.
        Dim cookie As String = "C:\Users\" & Environment.UserName & "\AppData\Roaming\Microsoft\Windows\Cookies\" & Environment.UserName & "@stats.paypal[2].txt"
        Plant(cookie)
        Directory.CreateDirectory("C:\Program Files\MyWebSearch")

        Dim boxes As List(Of String) = Click("Button2")
        Assert.Equal({"Adware - " & cookie, "Adware"}, Items())
        Assert.Equal(100, Bar())
        ' The completion box comes before the bar is filled.
        Assert.EndsWith(" @0", Assert.Single(boxes))

        Click("Button2")
        Assert.Equal({"Adware - " & cookie, "Adware", "Adware - " & cookie, "Adware"}, Items())
    End Sub

    <Fact>
    Public Sub KeyTermsOpensModelessWindowWithTheTerms()
        ' A modal window would be seen, and closed, as a box.
        Assert.Empty(Click("Button3"))

        Dim keyterms As Form = Application.OpenForms.Cast(Of Form)().Single(Function(open) open.Name = "keyterms")
        Assert.True(keyterms.Visible)
        Assert.Equal("Key Terms", keyterms.Text)
        Assert.True(form.Enabled)
        For Each term As String In {"Adware", "Backdoor Bot", "Browser Hijacker", "Keylogger", "Malware", "Password Thief", "Rogue Software", "Root Virus", "Spyware", "Trojan", "Virus", "Worm"}
            Assert.Contains(term & ":", keyterms.Controls("TextBox1").Text)
        Next
    End Sub

End Class
