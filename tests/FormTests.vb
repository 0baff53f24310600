<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Opens Form1 as the program does, in a working directory holding the INI files, and clicks it.
''' </summary>
Public Class FormTests
    Implements IDisposable

    ''' <summary>
    ''' Read by its field initializer before New runs, so it holds the directory the test runner
    ''' started in, which Dispose puts back.
    ''' </summary>
    Private ReadOnly startDirectory As String = Environment.CurrentDirectory
    ''' <summary>
    ''' xUnit makes a new FormTests for each test, so each test gets its own empty random folder
    ''' under the temp path and never sees INI files left by another test.
    ''' </summary>
    Private ReadOnly workDirectory As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly consoleOut As TextWriter = Console.Out
    Private ReadOnly output As New StringWriter()
    ''' <summary>
    ''' The empty middle line is kept on purpose: OpenFillsOUsDomainAndComputerName expects all
    ''' three lines, blank one included, as combo items. Index 2 is the OU the join test expects to
    ''' be passed on.
    ''' </summary>
    Private ReadOnly ouLines() As String = {"OU=Workstations,DC=corp,DC=example,DC=com", "", "OU=Laptops,DC=corp,DC=example,DC=com"}

    Public Sub New()
        Directory.CreateDirectory(workDirectory)
        Environment.CurrentDirectory = workDirectory
        Console.SetOut(output)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Undoes New in reverse order. Leaving workDirectory before deleting it means the process
        ' is no longer inside the folder being removed, and True deletes the INI files with it.
        Console.SetOut(consoleOut)
        Environment.CurrentDirectory = startDirectory
        Directory.Delete(workDirectory, True)
    End Sub

    ''' <summary>
    ''' Runs the action and closes each message box it shows, giving back their texts.
    ''' </summary>
    Private Function MessagesOf(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        ' A Windows Forms timer ticks on the UI thread, so it still fires inside the modal loop of
        ' each MessageBox.Show that the action runs. It closes each box after about 50 ms instead
        ' of letting the test hang.
        Dim closer As New Timer With {.Interval = 50}
        AddHandler closer.Tick, Sub()
                                    ' The boxes are found by their form type's name. ToList copies
                                    ' them first, because closing a box changes OpenForms while it
                                    ' is being walked.
                                    For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
                                        ' The shown text is read from the box's non-public
                                        ' msgbox_text field by reflection, so texts keeps the
                                        ' order in which the boxes appeared.
                                        texts.Add(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                        box.Close()
                                    Next
                                End Sub
        closer.Start()
        action()
        ' Stopping the timer here keeps it from closing boxes in later calls; an action that shows
        ' no box gives back an empty list.
        closer.Dispose()
        Return texts
    End Function

    ''' <summary>
    ''' Writes the settings files and the stand-in domain, then opens the window.
    ''' </summary>
    Private Function OpenWindow() As JoinDomain.Form1
        File.WriteAllLines("OUSettings.ini", ouLines)
        File.WriteAllLines("Domain.ini", {"old.example.com", "corp.example.com"})
        File.WriteAllLines("DomainController.ini", {"corp.example.com", "admin", "P@ssw0rd"})
        Dim window As New JoinDomain.Form1()
        ' Show runs the form's load, which can show boxes. With all three files written, none may
        ' appear.
        Assert.Empty(MessagesOf(AddressOf window.Show))
        Return window
    End Function

    <Fact>
    Public Sub OpenFillsOUsDomainAndComputerName()
        Using window As JoinDomain.Form1 = OpenWindow()
            Assert.Equal(ouLines, window.cmb_OUs.Items.Cast(Of String)())
            Assert.Equal("corp.example.com", window.input_domain.Text)
            Assert.Equal(Environment.MachineName, window.input_CurrentPCName.Text)
            Assert.Equal(Environment.MachineName.Length.ToString(), window.label_CharCount.Text)
        End Using
    End Sub

    <Fact>
    Public Sub OpenWithoutSettingsFilesSaysSo()
        ' Nothing was written to this fresh folder, so both settings reads fail, and the two boxes
        ' come in this order.
        Using window As New JoinDomain.Form1()
            Assert.Equal({"Unable to read OU settings file.", "Unable to read Domain settings file."}, MessagesOf(AddressOf window.Show))
            Assert.Equal(0, window.cmb_OUs.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub AboutTellsWhy()
        Using window As JoinDomain.Form1 = OpenWindow()
            ' The About button is hidden in the designer, so its handler is called directly.
            Dim handler As Reflection.MethodInfo = GetType(JoinDomain.Form1).GetMethod("Button1_Click_1", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim texts As List(Of String) = MessagesOf(Sub() handler.Invoke(window, {window.Button1, EventArgs.Empty}))
            Assert.StartsWith("This program was created to reduce the time to add machines to the domain", Assert.Single(texts))
        End Using
    End Sub

    <Fact>
    Public Sub JoinWithListOUWelcomesClosesAndRestarts()
        ' No Using here: a successful join closes the form itself, as IsDisposed shows.
        Dim window As JoinDomain.Form1 = OpenWindow()
        window.input_Username.Text = "admin"
        window.input_pass.Text = "P@ssw0rd"
        window.cmb_OUs.SelectedIndex = 2
        Assert.Equal({"Welcome to the domain"}, MessagesOf(AddressOf window.btn_JoinDomain.PerformClick))
        Assert.True(window.IsDisposed)
        ' The trailing "" comes from the newline after the last WriteLine.
        Assert.Equal({"JoinDomainOrWorkgroup(Name=corp.example.com, UserName=admin, AccountOU=" & ouLines(2) & ", FJoinOptions=3) returned 0",
                      "Win32Shutdown(Flags=6, Reserved=0) returned 0; this stand-in does not restart", ""}, output.ToString().Split({Environment.NewLine}, StringSplitOptions.None))
    End Sub

    <Fact>
    Public Sub JoinTakesTypedOUFirstAndNeedsAnOU()
        Using window As JoinDomain.Form1 = OpenWindow()
            window.input_pass.Text = "wrong"
            Assert.Contains("NullReferenceException", Assert.Single(MessagesOf(AddressOf window.btn_JoinDomain.PerformClick)))
            Assert.Equal("", output.ToString())
            window.cmb_OUs.SelectedIndex = 0
            window.input_AltOU.Text = "OU=Typed,DC=corp,DC=example,DC=com"
            Assert.Empty(MessagesOf(AddressOf window.btn_JoinDomain.PerformClick))
            ' The typed OU wins over the chosen item 0. The trailing comma shows the whole typed
            ' value was passed.
            Assert.Contains("AccountOU=OU=Typed,DC=corp,DC=example,DC=com,", output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub JoinFailuresShowInStatusLine()
        Using window As JoinDomain.Form1 = OpenWindow()
            window.input_Username.Text = "admin"
            window.input_pass.Text = "wrong"
            window.cmb_OUs.SelectedIndex = 0
            Assert.Empty(MessagesOf(AddressOf window.btn_JoinDomain.PerformClick))
            Assert.Equal("Bad Credentials or Account Locked Out.", window.lblStatus.Text)
            window.input_pass.Text = "P@ssw0rd"
            window.input_domain.Text = "other.example.com"
            Assert.Empty(MessagesOf(AddressOf window.btn_JoinDomain.PerformClick))
            Assert.Equal("Failure to find or connect to a domain controller.", window.lblStatus.Text)
            Assert.DoesNotContain("Win32Shutdown", output.ToString())
        End Using
    End Sub

    <Fact>
    Public Sub ChangeNameRenamesAndRestartsOnlyOnSuccess()
        Using window As JoinDomain.Form1 = OpenWindow()
            ' A refused rename (empty name: 87) says so and does not restart.
            Assert.Equal({"87 Error occurred while changing the computer name"}, MessagesOf(AddressOf window.btn_computerName.PerformClick))
            Assert.DoesNotContain("Win32Shutdown", output.ToString())
            ' Clears the captured output so the split below sees only the second click's lines.
            output.GetStringBuilder().Clear()
            window.input_computername.Text = "NEWPC01"
            Assert.Equal({"Computer Name Changed, Reboot Required."}, MessagesOf(AddressOf window.btn_computerName.PerformClick))
            Assert.Equal({"Rename(Name=NEWPC01) of '" & Net.Dns.GetHostName() & "' returned 0",
                          "Win32Shutdown(Flags=6, Reserved=0) returned 0; this stand-in does not restart", ""}, output.ToString().Split({Environment.NewLine}, StringSplitOptions.None))
        End Using
    End Sub

End Class
