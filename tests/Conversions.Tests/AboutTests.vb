Imports Conversions

''' <summary>
''' Tests of the About dialog; each one goes through WithAbout, so the dialog is opened from the
''' main window's menu and dismissed with its own Okay button, as a user would do it.
''' </summary>
Public Class AboutTests

    ''' <summary>Opens About from the main window's menu and runs check while it shows.</summary>
    Private Shared Sub WithAbout(ByVal check As Action(Of About))
        Ui.Run(Sub()
                   Dim main As Form1 = Ui.StartMain()
                   ' Holds an exception thrown by check so that the Okay click below still runs
                   ' and the dialog is dismissed; the exception is rethrown only after the menu
                   ' click returns.
                   Dim failure As Exception = Nothing
                   ' The handler is registered before the menu click because the dialog is modal,
                   ' so the click does not return until the handler has finished with it.
                   Ui.OnDialog(Of About)(Sub(about)
                                             Try
                                                 check(about)
                                             Catch ex As Exception
                                                 failure = ex
                                             End Try
                                             ' Okay is clicked whether check passed or failed, so
                                             ' both outcomes end the same way.
                                             about.btnOkay.PerformClick()
                                         End Sub)
                   main.CmnuAbout.PerformClick()
                   ' Rethrowing here puts the assertion failure from check on the test's own path,
                   ' where the test runner reports it.
                   If failure IsNot Nothing Then Throw failure
               End Sub)
    End Sub

    ''' <summary>
    ''' Index 0 in the parent's Controls collection is the top of the z-order, so a true result
    ''' means that panel covers its siblings.
    ''' </summary>
    Private Shared Function InFront(ByVal view As Control) As Boolean
        Return view.Parent.Controls.GetChildIndex(view) = 0
    End Function

    Private Shared Function Row(ByVal about As About, ByVal name As String) As String
        ' First throws if no row has that text, so a missing row fails the test instead of
        ' returning an empty value; SubItems(1) is the second column.
        Return about.lvwSystemInformation.Items.Cast(Of ListViewItem)().First(Function(item) item.Text = name).SubItems(1).Text
    End Function

    <Fact>
    Public Sub VersionComesFromTheRegistryAndLicenseTogglesWithPhoto()
        WithAbout(Sub(about)
                      ' The version appears twice, once on the plain label and once on the label
                      ' shown over the photo, and both must agree.
                      Assert.Equal("Version : 1.01", about.lblVersion.Text)
                      Assert.Equal("Version : 1.01", about.lblVersionPic.Text)
                      ' The License button toggles: the first click brings the license text
                      ' forward and relabels the button Photo, and the second click reverses both.
                      about.btnLicense.PerformClick()
                      Assert.Equal("Photo", about.btnLicense.Text)
                      Assert.True(InFront(about.rtbLicense))
                      Assert.Contains("10 days", about.rtbLicense.Text)
                      about.btnLicense.PerformClick()
                      Assert.Equal("License", about.btnLicense.Text)
                      Assert.True(InFront(about.lblVersionPic))
                  End Sub)
    End Sub

    ''' <summary>Drive rows arrive from WMI's own thread; the check Windows makes under a debugger
    ''' refuses a control touched from there.</summary>
    <Fact>
    Public Sub SystemInfoListsThisMachine()
        ' The previous setting is saved here and restored in Finally, so tests that run later are
        ' not affected by forcing the check on.
        Dim checking As Boolean = Control.CheckForIllegalCrossThreadCalls
        Control.CheckForIllegalCrossThreadCalls = True
        Try
            WithAbout(Sub(about)
                          about.btnSysInfo.PerformClick()
                          ' Substring(12) drops the twelve characters of "PRETTY_NAME=" and Trim
                          ' strips the surrounding quotes, so the expected name comes from the
                          ' host's own os-release file.
                          Dim osName As String = File.ReadAllLines("/etc/os-release").First(Function(line) line.StartsWith("PRETTY_NAME=")).Substring(12).Trim(""""c)
                          Assert.Equal(osName, Row(about, "OS Name"))
                          ' MemTotal is given in kB and padded with runs of spaces, so Split
                          ' yields empty parts; the first numeric part is the figure itself.
                          Dim memTotal As String = File.ReadAllLines("/proc/meminfo").First(Function(line) line.StartsWith("MemTotal:")).Split(" "c).First(Function(part) IsNumeric(part))
                          ' kB times 1024 gives bytes, which are divided by 1,000,000 and
                          ' truncated; for example 8000000 kB becomes 8192000000 bytes, shown as
                          ' "8192 Megabytes".
                          Assert.Equal(Int(CDbl(memTotal) * 1024 / 1000000) & " Megabytes", Row(about, "Total Physical Memory"))
                          Assert.Equal(Environment.ProcessorCount.ToString(), Row(about, "Number of Processors"))
                          Assert.NotEqual("", Row(about, "Processor"))
                          Dim drive As Func(Of ListViewItem, Boolean) = Function(item) item.SubItems(1).Text.StartsWith("Drive Size:")
                          ' Drive rows arrive later than the other rows, so messages are pumped
                          ' for up to ten seconds until a "Drive Size:" row appears.
                          Dim deadline As Date = Now.AddSeconds(10)
                          While Not about.lvwSystemInformation.Items.Cast(Of ListViewItem)().Any(drive) AndAlso Now < deadline
                              Application.DoEvents()
                          End While
                          ' The check is repeated after the loop so that a timeout fails the test
                          ' instead of passing quietly.
                          Assert.True(about.lvwSystemInformation.Items.Cast(Of ListViewItem)().Any(drive))
                      End Sub)
        Finally
            Control.CheckForIllegalCrossThreadCalls = checking
        End Try
    End Sub

    <Fact>
    Public Sub WrongRegistrationCodeIsRefused()
        WithAbout(Sub(about)
                      about.btnRegister.PerformClick()
                      Assert.True(InFront(about.pnlRegister))
                      Dim prompt As String = about.lblEnterCode.Text
                      Assert.Equal("Please enter" & ControlChars.CrLf & "registration code.", prompt)
                      ' Four arbitrary groups of letters make a code that the dialog must refuse.
                      about.txtRegCode1.Text = "ABCD"
                      about.txtRegCode2.Text = "EFGH"
                      about.txtRegCode3.Text = "IJKL"
                      about.txtRegCode4.Text = "MNOP"
                      about.btnEnterCode.PerformClick()
                      ' A refused code leaves the thanks label hidden, keeps the prompt unchanged
                      ' and writes no winsetcv.ini under SystemRoot.
                      Assert.False(about.lblThanks.Visible)
                      Assert.Equal(prompt, about.lblEnterCode.Text)
                      Assert.False(File.Exists(Path.Combine(Environment.GetEnvironmentVariable("SystemRoot"), "winsetcv.ini")))
                  End Sub)
    End Sub

    <Fact>
    Public Sub ContactUsShowsTheWebAddressAndCreditsScroll()
        WithAbout(Sub(about)
                      about.btnContact.PerformClick()
                      Assert.True(InFront(about.rtbContactUs))
                      Assert.Contains("http://www.telvatro.com/", about.rtbContactUs.Text)
                      about.btnCredits.PerformClick()
                      Assert.True(InFront(about.pnlCredits))
                      ' Opening the credits starts the scroll timer.
                      Assert.True(about.ScrollTimer.Enabled)
                      Dim top As Integer = about.lblCredits.Top
                      ' The private tick handler is called directly instead of waiting for the
                      ' timer, so exactly one step is taken, and one step moves the credits up by
                      ' one pixel.
                      Ui.CallPrivate(about, "ScrollTimer_Tick", about.ScrollTimer, EventArgs.Empty)
                      Assert.Equal(top - 1, about.lblCredits.Top)
                  End Sub)
    End Sub

End Class
