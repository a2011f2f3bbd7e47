' Main window of a map marker app: it places a GoogleControl over the whole form, seeds that
' control's marker list, and passes menu commands on to it. On load it checks for framework 2.0 or
' later and resolves a host name to confirm internet access, closing the form if either check
' fails. It then reads command-line numbers into the active and load icons. Marker and shadow menu
' items share one handler, where a positive Tag picks an icon and a negative Tag picks its
' shadowed form. On closing it saves the combo entries to Locations.txt and, only after a
' successful connection check, clears temp files.
Option Explicit On
Imports System.Security.Permissions
Imports System.Drawing

''' <summary>
''' Demands the FullTrust named permission set, so code access security requires full trust of the
''' callers that reach this class.
''' </summary>
<PermissionSet(SecurityAction.Demand, Name:="FullTrust")> _
Public Class Form1

    Sub New()

        InitializeComponent()
        ' The custom renderer is set right after InitializeComponent, before any menu is drawn.
        Me.MenuStrip1.Renderer = New MyRenderer

        '* Create new instance of our custom user control
        GC = New GoogleControl

        '* Set it to fill entire container
        GC.Dock = DockStyle.Fill

        '* Add control to form
        Me.Controls.Add(GC)
        ' The control must be created and added before the seeding below, which reads its
        ' StatusCombo, Latitude, Longitude and Place.
        Me.Text = "Map Marker"

        ' num tracks the index of the current entry, so Confirmed is asked about the same item
        ' that entry holds.
        Dim num As Integer = 0
        Dim blnReadLast As Boolean = False
        If GC.StatusCombo.Items.Count > 1 AndAlso GC.Confirmed(GC.StatusCombo.Items(1)) Then
            For Each entry As String In GC.StatusCombo.Items
                ' Only the first entry that starts with "*" and is confirmed is used, because Exit
                ' For stops the scan.
                If entry.StartsWith("*") AndAlso GC.Confirmed(GC.StatusCombo.Items(num)) Then
                    '* Add last viewed, unless search
                    GC.MarkerList.Add(GC.Latitude.ToString() & _
                                GC.Longitude.ToString, GC.Place)
                    blnReadLast = True
                    Exit For
                End If
                'default (no last view)
                num += 1
            Next
            ' No starred and confirmed entry was found, so the control's current position is still
            ' added as the single marker.
            If Not blnReadLast Then
                GC.MarkerList.Add(GC.Latitude.ToString() & _
                        GC.Longitude.ToString, GC.Place)
            End If
        Else
            ' With an empty or unconfirmed combo, fixed default coordinates and a place name are
            ' set before the marker is added.
            GC.Latitude = 22.3065671949306
            GC.Longitude = 114.178161621094
            GC.Place = "HongKong"
            GC.MarkerList.Add(GC.Latitude.ToString() & _
                    GC.Longitude.ToString, GC.Place)
        End If
    End Sub

    '* Declare NotifyIcon1 as System.Windows.Forms.NotifyIcon object.
    '* ==================================================
    Dim NotifyIcon1 As System.Windows.Forms.NotifyIcon = New System.Windows.Forms.NotifyIcon()
    ''' <summary>
    ''' Created in the constructor and used by every handler, so no handler may run before New
    ''' finishes.
    ''' </summary>
    Dim GC As GoogleControl
    ''' <summary>
    ''' Set only after the connection check in Form1_Load succeeds, and read in FormClosing to
    ''' decide whether temp files are cleared.
    ''' </summary>
    Dim online As Boolean = False
    ''' <summary>
    ''' Stays False until Form1_Load finishes, so Resize events raised during setup are ignored.
    ''' </summary>
    Dim DoneLoading As Boolean = False
    ''' <summary>
    ''' The application folder, which is the base for both MapsHelp.chm and Locations.txt.
    ''' </summary>
    Dim path As String = My.Application.Info.DirectoryPath
    Dim version As String = My.Application.Info.Version.ToString()
    Public apiVersion As String = "3.9"
    '* ==================================================   

    Private Sub ContentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContentsToolStripMenuItem.Click, IndexToolStripMenuItem.Click
        ' Both Contents and Index use this handler, and the item's Tag picks the view: "Help"
        ' opens the contents and any other tag opens the index.
        Dim tsmi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        My.Application.DoEvents()
        HelpProvider1.HelpNamespace = path & "\MapsHelp.chm"
        ' If the help file is missing, the click does nothing and shows no message.
        If System.IO.File.Exists(HelpProvider1.HelpNamespace) Then
            If tsmi.Tag.Equals("Help") Then
                Help.ShowHelp(Me, HelpProvider1.HelpNamespace)
            Else
                Help.ShowHelpIndex(Me, HelpProvider1.HelpNamespace)
            End If
        End If
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Every marker and shadow menu item shares this handler, and the integer in its Tag is the
    ''' only thing that tells them apart.
    ''' </summary>
    Private Sub ReddotToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReddotToolStripMenuItem.Click, YellowdotToolStripMenuItem.Click, GreendotToolStripMenuItem.Click, BlueDotToolStripMenuItem.Click, RedpinToolStripMenuItem.Click, YellowpinToolStripMenuItem.Click, GreenpinToolStripMenuItem.Click, BluepinToolStripMenuItem.Click, RestaurantToolStripMenuItem.Click, GolfToolStripMenuItem.Click, CoffeeToolStripMenuItem.Click, HospitalToolStripMenuItem.Click, ShaReddotToolStripMenuItem1.Click, ShaYellowdotToolStripMenuItem1.Click, ShaGreendotToolStripMenuItem1.Click, ShaBluedotToolStripMenuItem1.Click, ShaRedpinToolStripMenuItem1.Click, ShaYellowpinToolStripMenuItem1.Click, ShaGreenpinToolStripMenuItem1.Click, ShaBluepinToolStripMenuItem1.Click, ShaRestaurantToolStripMenuItem1.Click, ShaGolfToolStripMenuItem1.Click, ShaCoffeeToolStripMenuItem1.Click, ShaHospitalToolStripMenuItem1.Click, OrangeDotToolStripMenuItem.Click, SunToolStripMenuItem.Click, GreenArrowToolStripMenuItem.Click, RedStarToolStripMenuItem.Click, shaOrangeDotToolStripMenuItem1.Click, shaSunToolStripMenuItem1.Click, shaGreenArrowToolStripMenuItem1.Click, shaRedStarToolStripMenuItem1.Click

        Dim iconType As Integer
        Dim sender_tsmi As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
        ' The Tag is converted implicitly to Integer. Positive values 1 to 16 are plain markers,
        ' and -1 to -16 are the same markers with a shadow.
        iconType = sender_tsmi.Tag
        ' The Tag is padded to three characters so the status text keeps one width: 7 becomes "
        ' 7" and -7 becomes " -7".
        GC.showIcon = sender_tsmi.Tag.ToString.PadLeft(3, " ")
        GC.StatusLabelLatLng.Text = "(Icon: " & GC.showIcon & ") | Latitude/Longitude: "
        ' The original signed value is passed here before the sign is removed below, so shadowed
        ' items show their own image.
        GC.StatusLabelLatLng.Image = convertIcon(iconType)

        '* Switch icon types.
        If iconType < 0 Then
            ' Example: Tag -7 gives useIcon 7 and newShadow 7, while Tag 7 gives useIcon 7 and
            ' newShadow 0.
            iconType = Math.Abs(iconType)
            GC.newShadow = iconType
            GC.useIcon = iconType
        Else
            GC.newShadow = 0
            GC.useIcon = iconType
        End If
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        My.Application.DoEvents()
        ' DoEvents lets pending messages, such as the menu closing, be handled before the About
        ' box appears.
        AboutBox1.Show()
    End Sub

    Private Sub PrintToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem3.Click
        ' Print, preview and page setup all act on the control's WebBrowser1, so they print the
        ' displayed map page.
        GC.WebBrowser1.ShowPrintDialog()
    End Sub

    '*27Aug2011 Print Preview
    Private Sub previewToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles previewToolStripMenuItem3.Click
        GC.WebBrowser1.ShowPrintPreviewDialog()
    End Sub


    '*27Aug2011 Print Setup
    Private Sub SetupToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupToolStripMenuItem3.Click
        GC.WebBrowser1.ShowPageSetupDialog()
    End Sub

    Private Sub LoadToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadToolStripMenuItem.Click
        ' These menu items forward to the GoogleControl status-bar button handlers and pass the
        ' menu item as sender. Hide maps to the help button's handler.
        GC.StatusButtonLoad_Click(sender, e)
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        GC.StatusButtonDelete_Click(sender, e)
    End Sub

    Private Sub HideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HideToolStripMenuItem.Click
        GC.StatusButtonHelp_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Maps a marker code to its status-bar bitmap: 1 to 16 give plain icons and -1 to -16 give the
    ''' shadowed images. Any other value, including 0, falls back to green_dot, the same image as 3.
    ''' </summary>
    Private Function convertIcon(ByVal value As Integer) As Bitmap
        Select Case (value)
            Case 1 : Return My.Resources.red_dot
            Case 2 : Return My.Resources.yellow_dot
            Case 3 : Return My.Resources.green_dot
            Case 4 : Return My.Resources.blue_dot
            Case 5 : Return My.Resources.red_pushpin
            Case 6 : Return My.Resources.ylw_pushpin
            Case 7 : Return My.Resources.grn_pushpin
            Case 8 : Return My.Resources.blue_pushpin
            Case 9 : Return My.Resources.restaurant1
            Case 10 : Return My.Resources.golfer
            Case 11 : Return My.Resources.coffeehouse
            Case 12 : Return My.Resources.hospitals1
            Case 13 : Return My.Resources.orange_dot
            Case 14 : Return My.Resources.sun
            Case 15 : Return My.Resources.arrow
            Case 16 : Return My.Resources.star
            Case -1 : Return My.Resources.reddot48
            Case -2 : Return My.Resources.yellowdot
            Case -3 : Return My.Resources.greendot48
            Case -4 : Return My.Resources.bluedot48
            Case -5 : Return My.Resources.redpin48
            Case -6 : Return My.Resources.yellowpin48
            Case -7 : Return My.Resources.greenpin48
            Case -8 : Return My.Resources.bluepin48
            Case -9 : Return My.Resources.restaurant48
            Case -10 : Return My.Resources.golf48
            Case -11 : Return My.Resources.coffee48
            Case -12 : Return My.Resources.hospital49
            Case -13 : Return My.Resources.orangedot48
            Case -14 : Return My.Resources.sun48
            Case -15 : Return My.Resources.greenArrow
            Case -16 : Return My.Resources.starshade
            Case Else : Return My.Resources.green_dot
        End Select
    End Function

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '* Check .NET version (2.0 or higher).
        Dim netVersion As String = "1.0"
        Dim parsedVersion As Double
        Try
            Dim windowsDir As String
            Dim netDir() As String
            ' Reads the machine-level windir variable and lists its framework folders. If either
            ' step throws, the catch uses the running runtime's version.
            windowsDir = Environment.GetEnvironmentVariable("windir", EnvironmentVariableTarget.Machine)
            netDir = System.IO.Directory.GetDirectories(windowsDir & "\Microsoft.NET\Framework")
            For Each netDirectory As String In netDir
                'v2.*** format.
                If netDirectory.Contains("k\v") Then
                    ' The last matching folder wins. For example, "...\Framework\v2.0.50727" has
                    ' its prefix removed to leave "2.0.50727", and Mid keeps "2.0".
                    netVersion = Mid(Replace(netDirectory, windowsDir & "\Microsoft.NET\Framework\v", ""), 1, 3)
                End If
            Next
        Catch ex As Exception
            ' No Windows framework folder to read: the running runtime's version is checked.
            netVersion = Environment.Version.ToString(2)
        End Try
        '* Raise error if version is unacceptable.
        If Double.TryParse(netVersion, parsedVersion) Then
            ' The form closes only for a parseable version below 2.0. A string that does not parse
            ' skips this check.
            If parsedVersion < 2.0 Then
                MessageBox.Show("Net 2.0 not installed. Map Marker " & version & " terminating.", "Map Marker", MessageBoxButtons.OK)
                Application.DoEvents()
                Me.Close()
                ' Returning here leaves online False, so FormClosing does not clear temp files.
                Return
            End If
        End If
        Try
            '* This code pauses the application while we check the status of the connection.
            '* Load the ballon tip.
            Dim pinBitmap As Bitmap = New Bitmap(My.Resources.yellowpin48)
            ' The yellow pin resource is turned into an icon handle so it can serve as the tray
            ' icon that carries the balloon.
            Dim Hic As IntPtr = pinBitmap.GetHicon
            Dim Ico As Icon = Icon.FromHandle(Hic)
            NotifyIcon1.Icon = Ico
            NotifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
            NotifyIcon1.BalloonTipText = "Please wait. Checking internet connection ..."
            NotifyIcon1.BalloonTipTitle = "Map Marker (Version " & version & ")"
            NotifyIcon1.Visible = True
            ' The timeout is in milliseconds. The balloon stays up while the name lookup below
            ' blocks the UI thread.
            NotifyIcon1.ShowBalloonTip(5000)
            Me.Cursor = Cursors.WaitCursor
            'this should fail with exception if there is no connection
            System.Net.Dns.GetHostEntry("www.google.com")
        Catch ex As Exception
            ' Any lookup failure is taken to mean no internet. The Finally still resets the cursor
            ' after Me.Close.
            MessageBox.Show("Google Maps not available - no Internet.", "Map Marker (Version " & version & ")", MessageBoxButtons.OK)
            Application.DoEvents()
            Me.Close()
            Exit Sub
        Finally
            '* Reset the cursor.
            Me.Cursor = Cursors.Default
        End Try
        '* Clean up balloon tip.
        NotifyIcon1.Visible = False
        ' Reached only after a successful lookup, which lets FormClosing clear temp files later.
        online = True
        '* Check command line arguments.
        '* ==================================================
        Dim CArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
        CArgs = My.Application.CommandLineArgs
        ' Count is used as a Boolean, so any argument enters the block. The values are split from
        ' the raw Command string on single spaces.
        If (CArgs.Count) Then
            Dim arguments() As String = Split(Command, " ")
            Dim markerSet As Boolean = False
            For Each value As String In arguments
                If value.ToUpper = "TRUE" Then
                    GC.writeDebug = True
                Else
                    ' Example: the arguments "5 -3 TRUE" set active icon 5 with no shadow, then
                    ' loadIcon 3 with loadShadow 3, and then writeDebug. Numbers outside ±1 to 16
                    ' are ignored.
                    Dim sValue As String = value.PadLeft(3, " ")
                    Dim ivalue As Integer
                    If Integer.TryParse(value, ivalue) Then
                        Select Case ivalue
                            '* Valid Markers.
                            Case 1 To 16
                                ' Only the first valid number sets the active icon and status bar,
                                ' and each later valid number overwrites loadIcon and loadShadow.
                                If Not markerSet Then
                                    GC.newIcon = ivalue
                                    GC.newShadow = 0
                                    GC.StatusLabelLatLng.Text = "(Icon: " & sValue & ") | Latitude/Longitude: "
                                    GC.StatusLabelLatLng.Image = convertIcon(ivalue)
                                    GC.useIcon = ivalue
                                    GC.showIcon = sValue
                                    markerSet = True
                                Else
                                    GC.loadIcon = ivalue
                                    GC.loadShadow = 0
                                End If
                                '* Valid Shadows (Markers converted to negative integers).
                            Case -16 To -1
                                If Not markerSet Then
                                    GC.newIcon = Math.Abs(ivalue)
                                    GC.newShadow = Math.Abs(ivalue)
                                    GC.StatusLabelLatLng.Text = "(Icon: " & sValue & ") | Latitude/Longitude: "
                                    ' The signed value is passed so the shadowed image is shown,
                                    ' while the icon properties get the absolute value.
                                    GC.StatusLabelLatLng.Image = convertIcon(ivalue)
                                    GC.useIcon = Math.Abs(ivalue)
                                    GC.showIcon = sValue
                                    markerSet = True
                                Else
                                    GC.loadIcon = Math.Abs(ivalue)
                                    GC.loadShadow = Math.Abs(ivalue)
                                End If
                        End Select
                    End If
                End If
            Next
        End If
        '* ==================================================
        Dim subItem As ToolStripMenuItem
        For Each tsmi As ToolStripMenuItem In Me.MenuStrip1.Items
            ' The match uses the exact menu text, including the & accelerator marks, so renaming
            ' these menus stops this step.
            If tsmi.Text = "&Markers" Or tsmi.Text = "Sha&dows" Then
                For Each o As Object In tsmi.DropDownItems
                    If TypeOf (o) Is ToolStripMenuItem Then
                        subItem = CType(o, ToolStripMenuItem)
                        ' Each item's Tag, its icon code, is shown as the shortcut text. Submenus
                        ' are visited one level deeper, and subItem is safely reused because the
                        ' loops iterate o and q.
                        subItem.ShortcutKeyDisplayString = subItem.Tag
                        If subItem.HasDropDownItems Then
                            For Each q As Object In subItem.DropDownItems
                                If TypeOf (q) Is ToolStripMenuItem Then
                                    subItem = CType(q, ToolStripMenuItem)
                                    subItem.ShortcutKeyDisplayString = subItem.Tag
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        Next
        '* Allow writeHTML.
        DoneLoading = True
        '* Check help filename.
        HelpProvider1.HelpNamespace = path & "\MapsHelp.chm"
        '* Add menu items.
        For Each Ctrl As Control In Me.Controls
            ' Each top-level control opens the help file's table of contents when F1 is pressed.
            HelpProvider1.SetHelpNavigator(Ctrl, HelpNavigator.TableOfContents)
            HelpProvider1.SetShowHelp(Ctrl, True)
        Next
    End Sub

    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '* Write file ASCII.
        Dim strLocation As String = path & "\Locations.txt"
        Dim writer As System.IO.StreamWriter = Nothing

        Try
            writer = New System.IO.StreamWriter(strLocation)
            ' The writer is already open at this point, so a combo with one item or fewer leaves
            ' an empty Locations.txt as well as the message.
            If GC.StatusCombo.Items.Count > 1 Then
                For i As Integer = 1 To GC.StatusCombo.Items.Count - 1
                    If Not GC.StatusCombo.Items(i).ToString.ToUpper.StartsWith("TMP") Then
                        writer.WriteLine(GC.StatusCombo.Items(i))
                    End If
                Next
            Else
                MessageBox.Show("File '" & strLocation & "' contains no valid data.", "Map Marker", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch ex As System.UnauthorizedAccessException
            ' A read-only or denied file shows a warning, and any other write error is ignored
            ' without a message.
            MessageBox.Show("File " & strLocation & " is ReadOnly.", "Map Marker", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Catch ex As Exception
        Finally
            ' Flush and Close run whether or not writing failed, as long as the file was opened.
            If writer IsNot Nothing Then
                writer.Flush()
                writer.Close()
            End If
        End Try

        '* Delete cache files.
        If online Then
            '* Set the BalloonTipText property equal to the text you want the balloon tip to display.
            NotifyIcon1.BalloonTipText = "Please wait. Deleting temp files ..."
            '* The BalloonTipTitle is the text that is displayed in bold face just above the BalloonTipText

            NotifyIcon1.BalloonTipTitle = "Map Marker"

            '* Make the NotifyIcon1 visible.
            NotifyIcon1.Visible = True


            '* Show the ToolTip for 3 seconds without a mouse event.
            NotifyIcon1.ShowBalloonTip(3000)
            '* Clear temp files.
            Try
                Dim oProcess As System.Diagnostics.Process
                oProcess = New System.Diagnostics.Process
                oProcess.StartInfo.FileName = "RunDll32.exe"
                ' The argument string is passed to InetCpl.cpl exactly as written, with the window
                ' hidden. WaitForExit blocks closing until the process ends, and errors are
                ' ignored.
                oProcess.StartInfo.Arguments = "InetCpl.cpl, ClearMyTracksByProcess 8"
                oProcess.StartInfo.WindowStyle = _
                    Diagnostics.ProcessWindowStyle.Hidden
                oProcess.Start()
                oProcess.WaitForExit()
                oProcess.Close()
            Catch ex As Exception
            End Try
            ' Blocks the closing thread for one more second before the tray icon is disposed,
            ' which removes the balloon.
            System.Threading.Thread.Sleep(1000)
        End If
        '* Clean up NotifyIcon1.
        NotifyIcon1.Dispose()
    End Sub

    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Returning to normal size after load hides the menu bar. The help button's tooltip then
        ' offers to show it, the same handler the Hide menu item calls.
        If DoneLoading Then
            Select Case Me.WindowState
                Case Windows.Forms.FormWindowState.Normal
                    MenuStrip1.Visible = False
                    MenuStrip1.Hide()
                    '* change GC.StatusButtonHelp.ToolTipText
                    GC.StatusButtonHelp.ToolTipText = "Show Menu bar"
                Case Windows.Forms.FormWindowState.Maximized
                    '* ignore
                Case Else
                    '* ignore
            End Select
        End If
    End Sub

End Class
