' Runs the program's About dialog. On load it fills the license and contact boxes from RTF files
' beside the executable, reads the product name and version from the registry, and may open the
' registration panel. The panels share one area; each button brings its own control to the front,
' and buttons other than Credits and Okay stop the credits scroll timer. The system-information
' list is filled in two stages: synchronous rows from clsWMI, Environment and SystemInformation,
' then drive rows that WMI delivers later through OnEnumObjectReady. The shared flags
' Form1.Time2Register and Form1.CloseAll decide whether closing the dialog returns normally or
' ends the whole application.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.Net
Imports System.ComponentModel
Imports System.Management
Imports System.Drawing.Printing

Public Class About
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub


#End Region

    ''' <summary>
    ''' regName and Version are set only by GetRegistryInfo; they feed the registered-owner message
    ''' and both version labels, and stay Nothing if the registry read fails.
    ''' </summary>
    Dim Drive, regName, Version, VolName, DriveSize, FreeSpace As String

    ''' <summary>
    ''' Order matters here: CheckRegCode runs before GetRegistryInfo, so if it opens the
    ''' registration panel, regName has not been read yet when that message is built.
    ''' </summary>
    Private Sub About_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each file is read in its own Try. A file that fails leaves its box empty without a
        ' message.
        Try
            ' Application.StartupPath has no trailing separator, so the file name carries its own
            ' leading backslash.
            Dim fileName As String = "\License.rtf"
            Dim reader As New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath & fileName)
            ' The Rtf setter rejects text that is not RTF markup by throwing, which the empty
            ' Catch absorbs.
            rtbLicense.Rtf = reader.ReadToEnd
            reader.Close()
        Catch
        End Try
        Try
            Dim reader As System.IO.StreamReader
            Dim fileName As String = "\ContactUs.rtf"
            reader = New System.IO.StreamReader(System.Windows.Forms.Application.StartupPath & fileName)
            rtbContactUs.Rtf = reader.ReadToEnd
            reader.Close()
        Catch
        End Try
        ' ScrollTimer_Tick scrolls this label, and its Height decides when the scroll wraps, so
        ' longer text means a longer cycle.
        lblCredits.Text = "For Contributions to this program" & ControlChars.CrLf & ControlChars.CrLf & _
                        "I wish to thank and acknowledge Jordan Reed B.S., I.E." & _
                    ControlChars.CrLf & ControlChars.CrLf & ControlChars.CrLf & _
                    "Special Thanks And Acknowledgements" & ControlChars.CrLf & ControlChars.CrLf & _
                    "Casey Lane for the use of his main menu program" & ControlChars.CrLf & _
                    "Robin Hale for the use of his gradient button program" & ControlChars.CrLf & _
                    "Taylor Brooks for the use of his DotNetWidgets toolbar program" & ControlChars.CrLf & _
                    "And the gurus at extreme.net forums for their programming expertise and assistance"
        ' The control brought forward last ends up on top, so the version label sits over the
        ' picture.
        picConversions.BringToFront()
        lblVersionPic.BringToFront()
        btnOnLine.Text = "Register" & ControlChars.CrLf & "On Line"
        CheckRegCode()
        GetRegistryInfo()
        lblVersion.Text = "Version : " & Version
        lblVersionPic.Text = "Version : " & Version
    End Sub
    Private Sub About_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' And binds tighter than Or, so this reads as (Q with Alt) or (Q with Control); Modifiers
        ' must match exactly, so Ctrl+Alt+Q does not close.
        If e.KeyCode = Keys.Q And e.Modifiers = Keys.Alt Or e.KeyCode = Keys.Q And e.Modifiers = Keys.Control Then
            ' Setting DialogResult on a dialog shown modally closes it and returns OK to the
            ' caller.
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
    Private Sub GetRegistryInfo()
        Try
            Dim reg As RegistryKey
            Dim sKey As RegistryKey
            Dim binData As Object

            reg = Microsoft.Win32.Registry.LocalMachine
            ' If the key is absent, OpenSubKey returns Nothing and the next GetValue throws, which
            ' lands in the Catch below.
            sKey = reg.OpenSubKey("SOFTWARE\\TelvaTro\\Conversions\\1.01")
            binData = sKey.GetValue("Name")
            regName = binData.ToString()
            binData = sKey.GetValue("Version")
            Version = binData.ToString()
            sKey.Close()
            sKey = Nothing
            reg.Close()
            reg = Nothing
        Catch excpt As Exception
            ' On any failure the user sees the message, and Version stays Nothing, so the labels
            ' read just "Version : ".
            MsgBox(excpt.Message, MsgBoxStyle.Critical, "Melreria ODBC Source Finder")
        End Try
    End Sub
    ''' <summary>
    ''' When the main form says registration is due, CloseAll is raised so that btnOkay_Click and
    ''' About_Closing end the application unless btnEnterCode_Click clears it again.
    ''' </summary>
    Private Sub CheckRegCode()
        ' one is just True, so the comparison tests the flag itself.
        Dim one As Boolean = True
        If Form1.Time2Register = one Then
            Form1.CloseAll = True
            btnRegister.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Reads the stored code from winsetcv.ini in the Windows folder named by SystemRoot, sets the
    ''' prompt text, then shows the registration panel with focus in the first box.
    ''' </summary>
    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim strReader As System.IO.StreamReader
        Dim fileNumber As String
        Dim code As String

        fileNumber = Environment.GetEnvironmentVariable("SystemRoot") & "\winsetcv.ini"
        Try
            strReader = New System.IO.StreamReader(fileNumber)
            code = strReader.ReadToEnd()
            strReader.Close()
        Catch
        End Try
        ' If the read failed, code is Nothing; IsNumeric gives False and Nothing compares equal
        ' only to an empty string, so the prompt is shown. Numeric content always gets the prompt.
        If IsNumeric(code) = False Then
            ' Only text equal to the same constant that btnEnterCode_Click accepts shows the
            ' registered message.
            If code = "DS42Z16A79MX317H" Then
                lblEnterCode.Text = "This product is currently registered to:" & ControlChars.CrLf + regName
            Else
                lblEnterCode.Text = "Please enter" & ControlChars.CrLf & "registration code."
            End If
        Else
            lblEnterCode.Text = "Please enter" & ControlChars.CrLf & "registration code."
        End If
        pnlRegister.BringToFront()
        Me.ActiveControl = txtRegCode1
    End Sub

    Private Sub btnEnterCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterCode.Click
        ' UCase makes entry case-insensitive; with four boxes of four characters each, the code
        ' being compared is 16 characters long.
        Dim regCode As String = UCase(txtRegCode1.Text) & UCase(txtRegCode2.Text) & UCase(txtRegCode3.Text) & UCase(txtRegCode4.Text)
        Dim fileNumberW As String
        Dim strWriter As System.IO.StreamWriter
        If regCode = "DS42Z16A79MX317H" Then
            fileNumberW = Environment.GetEnvironmentVariable("SystemRoot") & "\winsetcv.ini"
            ' CreateText replaces any existing file, so the file read by btnRegister_Click holds
            ' exactly the accepted code afterward.
            strWriter = IO.File.CreateText(fileNumberW)
            strWriter.Write(regCode)
            strWriter.Close()
            lblThanks.Visible = True
            ' Clearing CloseAll lets Okay and closing return normally instead of ending the
            ' application.
            Form1.CloseAll = False
        Else : Me.ActiveControl = txtRegCode1
        End If
    End Sub

    Private Sub btnOnLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOnLine.Click
        ' Process.Start with a URL passes it to the shell, which opens the default browser.
        System.Diagnostics.Process.Start("http://www.telvatro.com/")
    End Sub

    ''' <summary>
    ''' The four TextChanged handlers form a chain: a box whose length reaches exactly 4 passes
    ''' focus on, and the last one hands it to the enter button. Any other length leaves focus where
    ''' it is.
    ''' </summary>
    Private Sub txtRegCode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegCode1.TextChanged
        If txtRegCode1.Text.Length = 4 Then Me.ActiveControl = txtRegCode2
    End Sub

    Private Sub txtRegCode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegCode2.TextChanged
        If txtRegCode2.Text.Length = 4 Then Me.ActiveControl = txtRegCode3
    End Sub

    Private Sub txtRegCode3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegCode3.TextChanged
        If txtRegCode3.Text.Length = 4 Then Me.ActiveControl = txtRegCode4
    End Sub

    Private Sub txtRegCode4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegCode4.TextChanged
        If txtRegCode4.Text.Length = 4 Then Me.ActiveControl = btnEnterCode
    End Sub

#Region "System Info"
    ''' <summary>
    ''' Stops the credits scroll, clears the list and shows a wait cursor; headings are rows with an
    ''' empty value column, and the drive rows arrive after this method returns.
    ''' </summary>
    Private Sub btnSysInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSysInfo.Click
        ScrollTimer.Enabled = False
        lvwSystemInformation.BringToFront()
        lvwSystemInformation.Items.Clear()
        Cursor.Current = Cursors.WaitCursor
        ' Constructing clsWMI runs both of its WMI queries at once, before any row is added.
        Dim wminfo As clsWMI = New clsWMI
        Dim lvItem As ListViewItem
        Dim objDiskSpace As ManagementClass
        Dim objOPQ As ManagementOperationObserver
        Dim strOS, strOSVersion, strCompName As String
        Dim strTPM, strManufacturer, strModel, strSystemType As String
        With wminfo
            strCompName = .ComputerName
            strManufacturer = .Manufacturer
            strModel = .Model
            strOS = .OSName
            strOSVersion = .OSVersion
            strSystemType = .SystemType
            strTPM = .TotalPhysicalmemory
        End With

        '-------------------------------------------------------------------------------------------

        lvItem = lvwSystemInformation.Items.Add("System Date and Time:")
        ' Heading rows get an empty second cell so every row has two columns.
        lvItem.SubItems.Add("")
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("System Day")
        ' "dddd" gives the full day name, "d" the short date and "t" the short time, all in the
        ' current culture's format.
        lvItem.SubItems.Add(Now.ToString("dddd"))
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("System Date")
        lvItem.SubItems.Add(Now.ToString("d"))
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("System Time")
        lvItem.SubItems.Add(Now.ToString("t"))
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Time Zone")
        ' The zone name follows whether daylight saving is in effect at this moment.
        If TimeZone.CurrentTimeZone.IsDaylightSavingTime(System.DateTime.Now) Then
            lvItem.SubItems.Add(System.TimeZone.CurrentTimeZone.DaylightName.ToString())
        Else
            lvItem.SubItems.Add(System.TimeZone.CurrentTimeZone.StandardName.ToString())
        End If
        lvItem = Nothing
        Dim dTime As DateTime = DateTime.Now
        lvItem = lvwSystemInformation.Items.Add("UCT (GMT) Time")
        lvItem.SubItems.Add(dTime.ToUniversalTime.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Time Zone Offset")
        ' "zzz" formats the local offset as signed hours and minutes, for example -05:00.
        lvItem.SubItems.Add(Now.ToString("zzz"))
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("System Up Time")
        ' TickCount is milliseconds since boot and 3,600,000 ms make an hour. Mid keeps the first
        ' five characters of the text, e.g. 10,000,000 ms gives 2.7777... shown as "2.777".
        ' TickCount is an Int32 that turns negative after about 24.9 days; its 32 bits are read
        ' unsigned, which counts on to about 49.7 days.
        lvItem.SubItems.Add(Mid(CDbl((Environment.TickCount And &HFFFFFFFFL) / 3600000), 1, 5) & " :Hours")
        lvItem = Nothing

        '-------------------------------------------------------------------------------------------

        lvItem = lvwSystemInformation.Items.Add("Operating System:")
        lvItem.SubItems.Add("")
        lvItem = Nothing
        Dim wmiOS As New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
        Dim item As System.Management.ManagementObject
        ' Adds one row per instance the query returns.
        For Each item In wmiOS.Get()
            lvItem = lvwSystemInformation.Items.Add("OS Manufacturer")
            lvItem.SubItems.Add(item("manufacturer").ToString())
            lvItem = Nothing
        Next
        lvItem = lvwSystemInformation.Items.Add("OS Name")
        lvItem.SubItems.Add(strOS.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("OS Version")
        lvItem.SubItems.Add(strOSVersion.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("OS System Root")
        ' SpecialFolder.System resolves to the system folder's path, not to the Windows root
        ' folder.
        lvItem.SubItems.Add([Environment].GetFolderPath(Environment.SpecialFolder.System))
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Computer Name")
        lvItem.SubItems.Add(SystemInformation.ComputerName)
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("User Name")
        lvItem.SubItems.Add(SystemInformation.UserName)
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Network")
        lvItem.SubItems.Add(SystemInformation.Network.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("User Domain Name")
        lvItem.SubItems.Add(SystemInformation.UserDomainName)
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("IP Address")
        lvItem.SubItems.Add(GetIPAddress())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("BootMode")
        lvItem.SubItems.Add(SystemInformation.BootMode.ToString())
        lvItem = Nothing

        '-------------------------------------------------------------------------------------------

        lvItem = lvwSystemInformation.Items.Add("Computer System:")
        lvItem.SubItems.Add("")
        lvItem = Nothing

        Dim querybio As New System.Management.SelectQuery("Win32_bios")
        Dim search As New System.Management.ManagementObjectSearcher(querybio)

        For Each item In search.Get()
            lvItem = lvwSystemInformation.Items.Add("Bios Version")
            lvItem.SubItems.Add(item("version").ToString())
            lvItem = Nothing
        Next

        lvItem = lvwSystemInformation.Items.Add("Chip Manufacturer")
        lvItem.SubItems.Add(strManufacturer.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Model")
        lvItem.SubItems.Add(strModel.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Number of Processors")
        ' The count comes from the process environment variable, not from WMI.
        lvItem.SubItems.Add([Environment].GetEnvironmentVariable("NUMBER_OF_PROCESSORS").ToString())
        lvItem = Nothing

        Dim wmiProcessorType As New System.Management.SelectQuery("Win32_processor")
        Dim Type As New System.Management.ManagementObjectSearcher(wmiProcessorType)

        ' One row per processor instance, so a machine with several sockets gets several Processor
        ' rows.
        For Each item In Type.Get()
            lvItem = lvwSystemInformation.Items.Add("Processor")
            lvItem.SubItems.Add(item("caption").ToString())
            lvItem = Nothing
        Next

        lvItem = lvwSystemInformation.Items.Add("Processor Type")
        lvItem.SubItems.Add(strSystemType.ToString())
        lvItem = Nothing

        lvItem = lvwSystemInformation.Items.Add("Tick Count")
        ' This is the raw signed TickCount, which can be negative, unlike the unsigned up-time
        ' figure above.
        lvItem.SubItems.Add(Environment.TickCount().ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Monitors Present")
        lvItem.SubItems.Add(SystemInformation.MonitorCount.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Primary Monitor Display")
        lvItem.SubItems.Add(SystemInformation.PrimaryMonitorSize.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Mouse Present")
        lvItem.SubItems.Add(SystemInformation.MousePresent.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Mouse Buttons")
        lvItem.SubItems.Add(SystemInformation.MouseButtons.ToString())
        lvItem = Nothing
        lvItem = lvwSystemInformation.Items.Add("Total Physical Memory")
        ' The WMI total is in bytes as text; dividing by 1,000,000 and truncating turns
        ' 8,589,934,592 into 8589.
        lvItem.SubItems.Add(Int(CDbl(strTPM) / 1000000) & " Megabytes")
        lvItem = Nothing

        '-------------------------------------------------------------------------------------------

        lvItem = lvwSystemInformation.Items.Add("Installed Printers:")
        lvItem.SubItems.Add("")
        lvItem = Nothing

        Dim prns As New PrinterSettings()
        Dim prn As String
        ' Each installed printer name gets its own row with a blank first column under the
        ' heading.
        For Each prn In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            lvItem = lvwSystemInformation.Items.Add("")
            lvItem.SubItems.Add(prn)
            lvItem = Nothing
        Next

        lvItem = lvwSystemInformation.Items.Add("Drive Information:")
        lvItem.SubItems.Add("")
        lvItem = Nothing

        ' GetInstances with an observer returns at once; each disk is reported later through
        ' ObjectReady on another thread.
        objDiskSpace = New System.Management.ManagementClass("Win32_LogicalDisk")
        objOPQ = New System.Management.ManagementOperationObserver()
        ' A new observer is made on every click, so handlers do not pile up on one observer across
        ' repeated clicks.
        AddHandler objOPQ.ObjectReady, AddressOf OnEnumObjectReady
        objDiskSpace.GetInstances(objOPQ)

    End Sub
    ''' <summary>
    ''' Public and shaped like ObjectReadyEventHandler so it can re-post itself through BeginInvoke.
    ''' It is called once per logical disk and adds one or two rows for each.
    ''' </summary>
    Public Sub OnEnumObjectReady(ByVal sender As Object, ByVal e As ObjectReadyEventArgs)
        ' WMI raises this on a thread of its own; the rows and the cursor are set on the dialog's
        ' thread.
        If InvokeRequired Then
            BeginInvoke(New ObjectReadyEventHandler(AddressOf OnEnumObjectReady), sender, e)
            Exit Sub
        End If
        Dim DriveSize, DriveLetter, DriveName, DriveName2 As ListViewItem

        ' A volume name that is null comes back as Nothing; an empty but non-null name takes the
        ' Else branch.
        If IsNothing(e.NewObject.Item("VolumeName")) Then
            ' Without a volume name, the drive gets a row only for DriveType 1, 2, 4, 5 or 6; any
            ' other type adds nothing.
            If CDbl(e.NewObject.Item("DriveType").ToString()) = 1 Then 'Unknown drive
                DriveName = lvwSystemInformation.Items.Add(e.NewObject.Item("Name").ToString() & " Unknown Drive")
                DriveName.SubItems.Add("")
                DriveName = Nothing
            ElseIf CDbl(e.NewObject.Item("DriveType").ToString()) = 2 Then 'Removable drive
                DriveName2 = lvwSystemInformation.Items.Add(e.NewObject.Item("Name").ToString() & " Removable Drive")
                DriveName2.SubItems.Add("")
                DriveName2 = Nothing
            ElseIf CDbl(e.NewObject.Item("DriveType").ToString()) = 4 Then 'Network Drive
                DriveName = lvwSystemInformation.Items.Add(e.NewObject.Item("Name").ToString() & " Network Drive")
                DriveName.SubItems.Add("")
                DriveName = Nothing
            ElseIf CDbl(e.NewObject.Item("DriveType").ToString()) = 5 Then 'CDRom Drive
                DriveName = lvwSystemInformation.Items.Add(e.NewObject.Item("Name").ToString() & " CD Rom Drive")
                DriveName.SubItems.Add("")
                DriveName = Nothing
            ElseIf CDbl(e.NewObject.Item("DriveType").ToString()) = 6 Then 'Ram Disk
                DriveName2 = lvwSystemInformation.Items.Add(e.NewObject.Item("Name").ToString() & " Ram Disk")
                DriveName2.SubItems.Add("")
                DriveName2 = Nothing
            End If
        Else
            ' A named volume adds two rows: the name with its size in bytes, then a blank-labelled
            ' row with its free space.
            DriveLetter = lvwSystemInformation.Items.Add(e.NewObject.Item("Name").ToString() & " " & e.NewObject.Item("VolumeName").ToString())
            DriveLetter.SubItems.Add("Drive Size:  " & e.NewObject.Item("Size").ToString() & " bytes")
            DriveLetter = Nothing
            DriveSize = lvwSystemInformation.Items.Add("")
            DriveSize.SubItems.Add("Free Space:  " & e.NewObject.Item("FreeSpace").ToString() & " bytes")
            DriveSize = Nothing
        End If
        ' Runs after every drive, so the wait cursor from btnSysInfo_Click is cleared once the
        ' first drive is shown.
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Resolves this machine's host name and returns the first entry of the address list as text.
    ''' Address is the legacy numeric form of the address, and an empty list raises an exception
    ''' that is not caught here.
    ''' </summary>
    Public Shared Function GetIPAddress() As String
        Dim sHostName As String = Dns.GetHostName()
        Dim ipE As IPHostEntry
        Dim ipA As System.Net.IPAddress
        ipE = System.Net.Dns.GetHostByName(sHostName)
        ipA = New System.Net.IPAddress(ipE.AddressList(0).Address)
        Dim sIPAddress As String
        sIPAddress = ipA.ToString
        ipE = Nothing
        Return sIPAddress
    End Function
    Private Sub lvwSystemInformation_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvwSystemInformation.Resize
        ' The second column fills the client width left over after the first, so the value column
        ' follows the window size.
        lvwSystemInformation.Columns(1).Width = Me.lvwSystemInformation.ClientRectangle.Width - lvwSystemInformation.Columns(0).Width

    End Sub
    ''' <summary>
    ''' Runs its queries in the constructor and caches the results as strings. If a query yields
    ''' several instances, the last one's values win; if it yields none, the fields stay Nothing.
    ''' </summary>
    Public Class clsWMI

        Private objOS As ManagementObjectSearcher
        Private objCS As ManagementObjectSearcher
        Private objMgmt As ManagementObject
        '* Computer System variables
        Private m_strComputerName As String
        Private m_strManufacturer As String
        Private m_StrModel As String
        Private m_strOSName As String
        Private m_strOSVersion As String
        Private m_strSystemType As String
        Private m_strTPM As String
        '* Operating System variables
        Private m_strWindowsDir As String

        Sub New()
            objOS = New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            objCS = New ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem")
            '* MGMT Loop for the Operating Vars
            For Each objMgmt In objOS.Get()
                m_strOSName = objMgmt("name").ToString
                m_strOSVersion = objMgmt("version").ToString
                m_strComputerName = objMgmt("csname").ToString
                m_strWindowsDir = objMgmt("windowsdirectory").ToString
            Next
            '* MGMT Loop for the Computer Vars
            For Each objMgmt In objCS.Get()
                m_strManufacturer = objMgmt("manufacturer").ToString
                m_StrModel = objMgmt("model").ToString
                m_strSystemType = objMgmt("systemtype").ToString
                m_strTPM = objMgmt("totalphysicalmemory").ToString
            Next
        End Sub
        ''' <summary>
        ''' The properties are typed Object but hold strings; btnSysInfo_Click assigns them to
        ''' String variables through late-bound conversion.
        ''' </summary>
        ReadOnly Property ComputerName() As Object
            Get
                ComputerName = m_strComputerName
            End Get
        End Property

        ReadOnly Property Manufacturer() As Object
            Get
                Manufacturer = m_strManufacturer
            End Get
        End Property

        ReadOnly Property Model() As Object
            Get
                Model = m_StrModel
            End Get
        End Property

        ReadOnly Property OSName() As Object
            Get
                OSName = m_strOSName
            End Get
        End Property

        ReadOnly Property OSVersion() As Object
            Get
                OSVersion = m_strOSVersion
            End Get
        End Property

        ReadOnly Property SystemType() As Object
            Get
                SystemType = m_strSystemType
            End Get
        End Property

        ReadOnly Property TotalPhysicalmemory() As Object
            Get
                TotalPhysicalmemory = m_strTPM
            End Get
        End Property

        ReadOnly Property WindowsDirectory() As Object
            Get
                WindowsDirectory = m_strWindowsDir
            End Get
        End Property

    End Class
#End Region 'End of System Information listview modual

#Region " Contact Us and Credits "
    ''' <summary>
    ''' Stops the scroll so the credits do not keep moving behind the contact text.
    ''' </summary>
    Private Sub btnContact_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnContact.Click
        ScrollTimer.Enabled = False
        rtbContactUs.BringToFront()
    End Sub

    Private Sub rtbContactUs_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles rtbContactUs.LinkClicked
        ' LinkText is the clicked link's text, handed to the shell to open.
        Process.Start(e.LinkText)
    End Sub

    Private Sub btnCredits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCredits.Click
        pnlCredits.BringToFront()
        ScrollTimer.Enabled = True
        ' Starting the label at the panel's height puts it just below the visible area, so it
        ' scrolls in from the bottom.
        lblCredits.Top = pnlCredits.Height
        ' One pixel every 30 ms is about 33 pixels a second, though the timer's real resolution
        ' may be coarser.
        ScrollTimer.Interval = 30
    End Sub

    Private Sub ScrollTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScrollTimer.Tick
        ' The label climbs until its bottom edge passes the panel's top. For a 200-pixel panel and
        ' a 400-pixel label that is 600 ticks, about 18 seconds, before it restarts at the bottom.
        If lblCredits.Top > 0 - lblCredits.Height Then
            lblCredits.Top = lblCredits.Top - 1
        Else
            lblCredits.Top = pnlCredits.Height
        End If
    End Sub
#End Region 'End of Credits modual

#Region " License "
    Private Sub btnLicense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLicense.Click
        ' The button's caption doubles as the toggle state: License shows the RTF text, and Photo
        ' returns to the picture with the version label on top.
        If btnLicense.Text = "License" Then
            btnLicense.Text = "Photo"
            rtbLicense.BringToFront()
        Else
            btnLicense.Text = "License"
            picConversions.BringToFront()
            lblVersionPic.BringToFront()
        End If
        ScrollTimer.Enabled = False
    End Sub
#End Region

    ''' <summary>
    ''' With CloseAll raised, End stops the whole application at once; otherwise OK closes the
    ''' dialog normally.
    ''' </summary>
    Private Sub btnOkay_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOkay.Click
        Dim one As Boolean = True
        If Form1.CloseAll = one Then
            End
        Else
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    Private Sub About_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim one As Boolean = True
        ' Any other way of closing follows the same rule: the close is cancelled and End stops the
        ' application while CloseAll is still set.
        If Form1.CloseAll = one Then
            e.Cancel = True
            End
        Else
            Me.DialogResult = DialogResult.OK
            e.Cancel = False
        End If
    End Sub

End Class
