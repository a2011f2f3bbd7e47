' Hosts a map page in a WebBrowser inside a user control and ties it to a status strip of buttons
' and a combo box of alternate locations. The constructor builds the controls and fills the combo
' from Locations.txt. Load puts the GoogleMaps.htm template into the browser, and
' DocumentCompleted then calls the page's Initialize function with the starting view. Because the
' control is the browser's ObjectForScripting, page script can call its public methods, while the
' control calls script back through InvokeScript. Confirmed is the shared parser: besides
' validating a "Name, latN lngE,icon" string, it overwrites Latitude, Longitude, Place, newIcon
' and newShadow, and most handlers read those properties straight after calling it.
Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' ComVisible is required for the instance to serve as the browser's ObjectForScripting, which lets
''' page script call its public members through window.external.
''' </summary>
<System.Runtime.InteropServices.ComVisible(True)> _
Public Class GoogleControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Sent to the page script as a plain integer through CInt when DocumentCompleted calls
    ''' Initialize.
    ''' </summary>
    Enum GoogleMapType
        None = 0
        RoadMap = 1
        Terrain = 2
        Hybrid = 3
        Satellite = 4
    End Enum

    Private initialZoom As Integer = 4    ' zoom lat long type
    Private initialLatitude As Double
    Private initialLongitude As Double
    Private initialMapType As GoogleMapType
    ''' <summary>
    ''' Folder the application runs from; Locations.txt, GoogleMaps.htm and Debug.txt are all looked
    ''' up here, and it is also passed to the page script.
    ''' </summary>
    Dim path As String = My.Application.Info.DirectoryPath
    Private defaultLocation As String
    ''' <summary>
    ''' Maps latitude text followed by longitude text to a marker name, so 40.5 and -73.9 give the
    ''' key "40.5-73.9". Every handler builds the key the same way to detect a marker already at a
    ''' point.
    ''' </summary>
    Public MarkerList As New SortedDictionary(Of String, String)
    Private icon As Integer = 3
    Private shadow As Integer = 0
    ''' <summary>
    ''' Icon text shown in the status label and appended to location strings given to Confirmed; the
    ''' leading spaces parse because that pattern allows whitespace after the last comma.
    ''' </summary>
    Private thisIcon As String = "  3"

    ' visible items
    Public WebBrowser1 As System.Windows.Forms.WebBrowser
    Private StatusStrip1 As System.Windows.Forms.StatusStrip
    Public StatusButtonHelp As System.Windows.Forms.ToolStripButton
    Private StatusButtonLoad As System.Windows.Forms.ToolStripButton
    Private StatusButtonDelete As System.Windows.Forms.ToolStripButton
    Public StatusLabelLatLng As System.Windows.Forms.ToolStripStatusLabel
    Private StatusButtonLocation As System.Windows.Forms.ToolStripButton
    Public StatusCombo As System.Windows.Forms.ToolStripComboBox
    ''' <summary>
    ''' Icon number used by Right_Click and combo selection, where the other paths use newIcon.
    ''' </summary>
    Public useIcon As Integer = 3
    Public loadIcon As Integer = 14
    Public loadShadow As Integer = 14
    ''' <summary>
    ''' When set, Debug writes to Debug.txt, the template is left writable and script errors are
    ''' shown.
    ''' </summary>
    Public writeDebug As Boolean = False

    Public Property showIcon() As String
        Get
            showIcon = thisIcon
        End Get
        Set(ByVal value As String)
            thisIcon = value
        End Set
    End Property

    ''' <summary>
    ''' Set by Confirmed from the icon field with any minus removed, so after a successful parse it
    ''' is 1 to 16.
    ''' </summary>
    Public Property newIcon() As Integer
        Get
            newIcon = icon
        End Get
        Set(ByVal value As Integer)
            icon = value
        End Set
    End Property

    ''' <summary>
    ''' Equals the icon number when the parsed icon had a leading minus, otherwise 0; "-7" gives 7
    ''' and "7" gives 0.
    ''' </summary>
    Public Property newShadow() As Integer
        Get
            newShadow = shadow
        End Get
        Set(ByVal value As Integer)
            shadow = value
        End Set
    End Property

    ''' <summary>
    ''' Name from the last string Confirmed accepted, with asterisks removed; also sent to
    ''' Initialize.
    ''' </summary>
    Public Property Place() As String
        Get
            Place = defaultLocation
        End Get
        Set(ByVal value As String)
            defaultLocation = value
        End Set
    End Property

    Public Property Latitude() As Double
        Get
            Latitude = initialLatitude
        End Get
        Set(ByVal value As Double)
            initialLatitude = value
        End Set
    End Property

    Public Property Longitude() As Double
        Get
            Longitude = initialLongitude
        End Get
        Set(ByVal value As Double)
            initialLongitude = value
        End Set
    End Property

    ''' <summary>
    ''' Builds and wires every child control, then loads the alternates list, leaving the page
    ''' itself to Load and DocumentCompleted.
    ''' </summary>
    Public Sub New()
        WebBrowser1 = New WebBrowser
        StatusStrip1 = New StatusStrip
        StatusButtonHelp = New ToolStripButton
        StatusButtonLoad = New ToolStripButton
        StatusButtonDelete = New ToolStripButton
        StatusLabelLatLng = New ToolStripStatusLabel
        StatusButtonLocation = New ToolStripButton
        StatusCombo = New ToolStripComboBox

        StatusStrip1.ShowItemToolTips = True

        ' 
        'WebBrowser1
        ' 
        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.TabStop = True
        WebBrowser1.TabIndex = 0
        WebBrowser1.AllowWebBrowserDrop = False
        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        WebBrowser1.WebBrowserShortcutsEnabled = False
        WebBrowser1.ObjectForScripting = Me   ' for interaction between the page script and this control
        WebBrowser1.ScrollBarsEnabled = False
        WebBrowser1.ScriptErrorsSuppressed = True

        ' Script is first called from this handler, because InvokeScript needs a loaded document.
        AddHandler WebBrowser1.DocumentCompleted, New WebBrowserDocumentCompletedEventHandler(AddressOf WebBrowser1_DocumentCompleted)

        '
        ' StatusStrip1
        ' 
        StatusStrip1.Dock = DockStyle.Bottom
        StatusStrip1.TabStop = True
        StatusStrip1.TabIndex = 1
        StatusStrip1.Items.Add(StatusButtonHelp)
        StatusStrip1.Items.Add(StatusButtonLoad)
        StatusStrip1.Items.Add(StatusButtonDelete)
        StatusStrip1.Items.Add(StatusButtonLocation)
        StatusStrip1.Items.Add(StatusCombo)
        StatusStrip1.Items.Add(StatusLabelLatLng)

        ' 
        ' StatusCombo
        ' 
        StatusCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        StatusCombo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        StatusCombo.Size = New System.Drawing.Size(84, 18)
        StatusCombo.DropDownHeight = 300
        StatusCombo.DropDownWidth = 300
        StatusCombo.Sorted = True
        ' Placeholder entry; IndexChanged ignores it and Confirmed rejects it, so the Load button
        ' skips it too.
        StatusCombo.Items.Add("(Alternates)")
        StatusCombo.BackColor = Color.LightBlue
        ' No handler fires for this selection because SelectedIndexChanged is attached on the next
        ' line.
        StatusCombo.SelectedIndex = 0
        AddHandler StatusCombo.SelectedIndexChanged, New EventHandler(AddressOf StatusButton_IndexChanged)
        AddHandler StatusCombo.DropDownClosed, New EventHandler(AddressOf StatusButton_DropDownClosed)

        ' 
        ' StatusButtonHelp
        ' 
        StatusButtonHelp.Text = "Menu"
        StatusButtonHelp.AutoToolTip = False
        StatusButtonHelp.ToolTipText = "Show Menu bar"
        StatusButtonHelp.BackColor = Color.FromArgb(255, 255, 128)
        AddHandler StatusButtonHelp.Click, New EventHandler(AddressOf StatusButtonHelp_Click)

        ' 
        ' StatusButtonLoad
        ' 
        StatusButtonLoad.Text = "Load"
        StatusButtonLoad.BackColor = Color.LightBlue
        StatusButtonLoad.AutoToolTip = False
        StatusButtonLoad.ToolTipText = "Add all markers"
        AddHandler StatusButtonLoad.Click, New EventHandler(AddressOf StatusButtonLoad_Click)

        ' 
        ' StatusLabelLatLng
        ' 
        StatusLabelLatLng.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
        StatusLabelLatLng.Image = My.Resources.green_dot
        StatusLabelLatLng.Text = "(Icon: " + showIcon + ") | Latitude/Longitude: "

        ' 
        ' StatusButtonDelete
        ' 
        StatusButtonDelete.Text = "Delete"
        StatusButtonDelete.BackColor = Color.LightBlue
        StatusButtonDelete.AutoToolTip = False
        StatusButtonDelete.ToolTipText = "Remove all markers"
        AddHandler StatusButtonDelete.Click, New EventHandler(AddressOf StatusButtonDelete_Click)

        ' 
        ' StatusButtonLocation
        ' 
        StatusButtonLocation.AutoToolTip = False
        StatusButtonLocation.Text = "Location"
        StatusButtonLocation.BackColor = Color.LightBlue
        AddHandler StatusButtonLocation.Click, New EventHandler(AddressOf StatusButtonLocation_Click)

        Me.Controls.Add(WebBrowser1)
        Me.Controls.Add(StatusStrip1)

        ' if there is a list of alternate locations then load the combo box
        initialMapType = GoogleMapType.RoadMap
        Dim textLine As String
        ' Each accepted line also passes through Confirmed, so afterwards Latitude, Longitude,
        ' Place, newIcon and newShadow hold the last valid line's values; with no valid line they
        ' keep their defaults.
        If File.Exists(path + "\Locations.txt") Then
            Dim fileStream As FileStream = New FileStream(path + "\Locations.txt", FileMode.Open, FileAccess.Read)
            Dim reader As StreamReader = New StreamReader(fileStream)
            textLine = reader.ReadLine()     ' read line by line from Locations.txt
            While Not textLine Is Nothing
                ' Skips blank lines, exact duplicates and lines whose asterisk-prefixed form is
                ' already listed; only lines Confirmed accepts are added.
                If Not textLine.Equals("") AndAlso Not StatusCombo.Items.Contains(textLine) AndAlso Not StatusCombo.Items.Contains("*" + textLine) Then
                    If Confirmed(textLine) Then StatusCombo.Items.Add(textLine)
                End If
                textLine = reader.ReadLine()
            End While
            reader.Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs the default constructor first, so coordinates taken from Locations.txt are replaced by
    ''' lat and lng, while Place, newIcon and newShadow still come from the file.
    ''' </summary>
    Public Sub New(ByVal zoom As Integer, ByVal lat As Double, ByVal lng As Double, ByVal mapType As GoogleMapType)
        Me.New()

        initialZoom = zoom
        Latitude = lat
        Longitude = lng
        initialMapType = mapType
    End Sub

    ''' <summary>
    ''' Setting DocumentText raises DocumentCompleted, which initializes the map. Without the
    ''' template the application exits; any exception in this block is swallowed.
    ''' </summary>
    Private Sub GoogleControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' search for GoogleMaps.htm template file; quit if not found
        Try
            If File.Exists(path + "\GoogleMaps.htm") Then
                WebBrowser1.DocumentText = My.Computer.FileSystem.ReadAllText(path + "\GoogleMaps.htm")
                File.SetAttributes(path + "\shortcutUSB.adm", IO.FileAttributes.ReadOnly)
            Else
                MessageBox.Show("Missing file 'GoogleMaps.htm'; application terminating.", "Map Marker", MessageBoxButtons.OK)
                Application.Exit()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Passes zoom, position, map type, place, folder and the load icon and shadow to Initialize;
    ''' their order must match that script function's parameters.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        If Not writeDebug Then
            File.SetAttributes(path + "\GoogleMaps.htm", IO.FileAttributes.ReadOnly)
        Else
            File.SetAttributes(path + "\GoogleMaps.htm", IO.FileAttributes.Normal)
            WebBrowser1.ScriptErrorsSuppressed = False
        End If
        ' script call
        WebBrowser1.Document.InvokeScript("Initialize", New Object() {initialZoom, Latitude, Longitude, CInt(initialMapType), Place, path, loadIcon, loadShadow})
    End Sub

    ''' <summary>
    ''' Rounds to four decimals for display, so 40.712776 shows as 40.7128.
    ''' </summary>
    Public Sub Map_MouseMove(ByVal lat As Double, ByVal lng As Double)
        StatusLabelLatLng.Text = "(Icon: " & showIcon & ") |  Latitude/Longitude: " & Math.Round(lat, 4) & " , " & Math.Round(lng, 4)
    End Sub

    ''' <summary>
    ''' Stays silent for an empty value or the "Enter a location" text and reports only other
    ''' addresses as not found.
    ''' </summary>
    Public Sub MsgBox(ByVal value As String)
        If Not value.Equals("") And Not value.Equals("Enter a location") Then
            MessageBox.Show("Address '" + value + "' can not be found. Select" + vbCrLf + "only from the Google dropdown list.", "Map Marker", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Public Sub Map_Idle(ByVal value As String)
        Form1.apiVersion = value     ' save this version to be used by the about box
    End Sub

    ''' <summary>
    ''' Hiding the status bar also hides the menu strip; showing it leaves the menu as it is.
    ''' </summary>
    Public Sub HideShow_StatusBar(ByVal value As Boolean)
        StatusStrip1.Visible = value     ' show or hide the status bar
        If Not value Then Form1.MenuStrip1.Visible = False : Form1.MenuStrip1.Hide()
    End Sub

    ''' <summary>
    ''' Beeps on every call but writes only when writeDebug is set. The two-slot array has an empty
    ''' first slot, so the join yields a line break and then the timestamped text, putting each
    ''' entry on its own line.
    ''' </summary>
    Public Sub Debug(ByVal value As String)
        Beep()
        Dim str(1) As String

        Dim fileName As String = path + "\Debug.txt"
        If writeDebug Then
            Try
                str(1) = (Now) & " " + value
                File.AppendAllText(fileName, String.Join(vbCrLf, str))
            Catch ex As UnauthorizedAccessException
                MessageBox.Show("File Dubug.txt is Read Only - unable to write.", "Map Marker", MessageBoxButtons.OK)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Recenters on the clicked point with the "BLANK" name, useIcon and newShadow, leaving
    ''' MarkerList and the combo unchanged.
    ''' </summary>
    Public Sub Right_Click(ByVal lat As Double, ByVal lng As Double)
        Dim Result As DialogResult
        Result = System.Windows.Forms.MessageBox.Show("Center map at point clicked?", "Map Marker", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Result = DialogResult.Yes Then
            WebBrowser1.Document.InvokeScript("NewLocation", New Object() {"BLANK", lat, lng, useIcon, newShadow, "NONE"})
        End If
    End Sub

    ''' <summary>
    ''' The key must be built exactly as elsewhere or nothing matches; an unknown key is ignored.
    ''' </summary>
    Public Sub Delete_Marker(ByVal xLat As Double, ByVal xLng As Double)
        Dim key As String = xLat.ToString + xLng.ToString
        If MarkerList.ContainsKey(key) Then
            MarkerList.Remove(key)
        End If
    End Sub

    Public Sub Map_Click(ByVal lat As Double, ByVal lng As Double)
        'not using southing and westing because if lat,long in form
        'of +xx.xxx,+xxx.xxxx then for -lat is is increasing to the south (1,1)
        'and -long -> east    (1,1)

        ' allow only strings
        Dim re As Regex = New Regex("^(\w+ ?\w+)$", RegexOptions.IgnoreCase)
        ' The name pattern accepts one or two words with at least two characters in all, such as
        ' "Old Mill" or "Dock"; "A" or "a b c" fail.
        Dim maploc As String = MapString(lat, lng)
        ' InputBox returns an empty string on Cancel, which the checks below treat as doing
        ' nothing.
        Dim promptResponse As String = InputBox("Enter a Marker Name", "Map Marker")
        Dim m As Match = re.Match(promptResponse)
        If Not m.Success Then
            If Not promptResponse.Equals("") Then
                MessageBox.Show("Name contains invalid data.", "Map Marker", MessageBoxButtons.OK)
                Exit Sub
            End If
        ElseIf Not String.IsNullOrEmpty(promptResponse) Then
            ' Builds a full location string so Confirmed both validates it and sets newIcon and
            ' newShadow; 40.5, -73.9 and "Old Mill" give "Old Mill,40.5N73.9W,  3".
            If Confirmed(promptResponse + "," + maploc + "," + showIcon) Then
                ' Uses the clicked values rather than Latitude, which Confirmed caps at 85.
                Dim key As String = lat.ToString() + lng.ToString()
                If MarkerList.ContainsKey(key) Then
                    ' A marker already at this key is redrawn as "BLANK", with no new list or
                    ' combo entry.
                    WebBrowser1.Document.InvokeScript("NewLocation", New Object() {"BLANK", lat, lng, newIcon, newShadow, "NONE"})
                Else
                    WebBrowser1.Document.InvokeScript("NewLocation", New Object() {promptResponse, lat, lng, newIcon, newShadow, "NONE"})
                    MarkerList.Add(key, promptResponse)
                    ' Adds "Old Mill,40.5N73.9W,3" when no combo item starts with that text; a
                    ' matching item stays unchanged because the value ends in a direction letter,
                    ' not an icon number.
                    updateKey(promptResponse + "," + maploc, showIcon)
                End If
            End If
        End If
    End Sub

    Public Sub StatusButtonHelp_Click(ByVal sender As Object, ByVal e As EventArgs)
        If Not Form1.MenuStrip1.Visible Then
            Form1.MenuStrip1.Visible = True
            Form1.MenuStrip1.Show()
            StatusButtonHelp.ToolTipText = "Hide Menu bar"
        Else
            Form1.MenuStrip1.Visible = False
            StatusButtonHelp.ToolTipText = "Show Menu bar"
        End If
    End Sub

    ''' <summary>
    ''' Depends on Confirmed's side effects: each item it accepts sets Latitude, Longitude, Place,
    ''' newIcon and newShadow, which are used at once to add the marker. The placeholder and items
    ''' at an existing key are skipped.
    ''' </summary>
    Public Sub StatusButtonLoad_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim m As String
        For Each m In StatusCombo.Items
            If Confirmed(m) Then
                If Not MarkerList.ContainsKey(Latitude.ToString + Longitude.ToString) Then
                    MarkerList.Add(Latitude.ToString + Longitude.ToString, Place)
                    WebBrowser1.Document.InvokeScript("AddMarker", New Object() {Place, Latitude, Longitude, newIcon, newShadow, "FALSE"})
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears the map markers and MarkerList together so later duplicate checks match the map; the
    ''' combo keeps its entries.
    ''' </summary>
    Public Sub StatusButtonDelete_Click(ByVal sender As Object, ByVal e As EventArgs)
        WebBrowser1.Document.InvokeScript("DeleteMarkers")
        MarkerList.Clear()
    End Sub

    Private Sub StatusButtonLocation_Click(ByVal sender As Object, ByVal e As EventArgs)
        'not using southing and westing because if lat,long in form
        'of +xx.xxx,+xxx.xxxx then for -lat is is increasing to the south (1,1)
        'and -long -> east    (1,1)
        ' remove any asterisks and plusses and reprompt if conversion fails

        Dim promptResponse As String = InputBox("Format is Name, xx.xxxN xxx.xxxE,xx", "Map Marker: Enter a new Location")
        promptResponse = Replace(promptResponse, "*", "")
        promptResponse = Replace(promptResponse, "+", "")
        ' Cancel or empty input ends the loop; otherwise it repeats until Confirmed accepts the
        ' text, which also sets the location properties used below.
        Do Until promptResponse = "" OrElse Confirmed(promptResponse)
            Beep()
            promptResponse = InputBox("Error - format is Name, xx.xxxN xxx.xxxE,xx", "Map Marker: Enter a new Location", promptResponse)
        Loop

        ' Resetting the selection raises IndexChanged if the index changes, and that handler
        ' returns early on the placeholder.
        StatusCombo.SelectedIndex = 0
        If String.IsNullOrEmpty(promptResponse) Then Exit Sub
        Dim key As String = Latitude.ToString + Longitude.ToString
        If MarkerList.ContainsKey(key) Then
            WebBrowser1.Document.InvokeScript("NewLocation", New Object() {"BLANK", Latitude, Longitude, newIcon, newShadow, "DEFAULT"})
        Else
            MarkerList.Add(key, Place)
            WebBrowser1.Document.InvokeScript("NewLocation", New Object() {Place, Latitude, Longitude, newIcon, newShadow, "DEFAULT"})
            Dim alternateLocation As String = Place + "," + MapString(Latitude, Longitude)
            ' A shadow is stored as a negative icon, so "Camp, 45.1N 110.2W,-7" adds
            ' "Camp,45.1N110.2W,-7", which Confirmed parses back to icon 7 and shadow 7.
            If newShadow > 0 Then
                updateKey(alternateLocation, -newIcon)
            Else
                updateKey(alternateLocation, newIcon)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirmed loads the chosen alternate's coordinates, then a marker is added or redrawn. The
    ''' selection returns to index 0, which can re-enter this handler and stop at the placeholder
    ''' check.
    ''' </summary>
    Private Sub StatusButton_IndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim markerLocation As String = StatusCombo.SelectedItem
        If markerLocation.Equals("(Alternates)") Then Exit Sub

        If Confirmed(markerLocation) Then
            Dim key As String = Latitude.ToString + Longitude.ToString
            If MarkerList.ContainsKey(key) Then
                WebBrowser1.Document.InvokeScript("NewLocation", New Object() {"BLANK", Latitude, Longitude, useIcon, newShadow, "DEFAULT"})
            Else
                MarkerList.Add(key, Place)
                ' Replaces the item's trailing icon with showIcon converted to a number, so
                ' "Camp,45.1N110.2W,-7" becomes "Camp,45.1N110.2W,3".
                updateKey(markerLocation, showIcon)
                WebBrowser1.Document.InvokeScript("NewLocation", New Object() {Place, Latitude, Longitude, useIcon, newShadow, "DEFAULT"})
            End If
        Else
            MessageBox.Show("Location contains invalid data.", "Map Marker", MessageBoxButtons.OK)
        End If
        StatusCombo.SelectedIndex = 0
    End Sub

    Private Sub StatusButton_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Returns keyboard focus to the map after the list closes.
        If WebBrowser1.CanFocus() Then WebBrowser1.Focus()
    End Sub

    Public Function Confirmed(ByVal value As String) As Boolean
        Try
            ' An optional asterisk and a name of one or two words, a comma, a latitude of one or
            ' two integer digits with a fraction and N or S, a longitude of up to three integer
            ' digits with a fraction and E or W, a comma, then an icon of 1 to 16 with an optional
            ' minus; case is ignored.
            Dim re As Regex = New Regex("^(?<name>\*?\w+ ?\w+),\s*(?<Lat>\d{1,2}\.\d+)(?<SN>[SN])\s*(?<Lon>\d{1,3}\.\d+)(?<EW>[EW]),\s*(?<Icon>-?([1-9]|1[0-6]))$", RegexOptions.IgnoreCase)
            Dim m As Match = re.Match(value)    ' test for valid location format

            If (m.Success()) Then
                ' Latitude is capped at 85 and longitude at 180 before signs are applied, so 89.5S
                ' becomes -85.
                Dim dblX As Double = Math.Min(CType(m.Groups("Lat").Value, Double), 85.0)
                Dim dblY As Double = Math.Min(CType(m.Groups("Lon").Value, Double), 180.0)
                Dim iconValue As String = m.Groups("Icon").Value
                Dim dirX As String = m.Groups("SN").Value.ToUpper()
                Dim dirY As String = m.Groups("EW").Value.ToUpper()
                Dim name As String = m.Groups("name").Value

                If dirX = "S" Then
                    dblX = -dblX
                End If
                If dirY = "W" Then
                    dblY = -dblY
                End If

                ' These writes happen only on a match; a failed parse leaves the earlier values in
                ' place.
                Latitude = dblX
                Longitude = dblY
                Place = Replace(name, "*", "")
                ' "-12" gives newIcon 12 and then newShadow 12.
                newIcon = CInt(iconValue.Replace("-", ""))
                If iconValue.StartsWith("-") Then
                    newShadow = CInt(iconValue.Replace("-", ""))
                Else
                    newShadow = 0
                End If
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Writes coordinates in Confirmed's direction format with no separators, so -33.5 and 151.2
    ''' give "33.5S151.2E"; Confirmed accepts it because whitespace between the parts is optional.
    ''' Zero counts as N or E.
    ''' </summary>
    Private Function MapString(ByVal mapLat As Double, ByVal mapLng As Double) As String
        ' convert the numbers into the direction and number
        Dim sNorth As String = "N"
        Dim sEast As String = "E"

        If mapLat < 0 Then
            mapLat = Math.Abs(mapLat)
            sNorth = "S"
        End If

        If mapLng < 0 Then
            mapLng = Math.Abs(mapLng)
            sEast = "W"
        End If
        Return mapLat.ToString + sNorth + mapLng.ToString + sEast
    End Function

    ''' <summary>
    ''' Keeps the alternates list in step with placed markers, either rewriting an item's icon or
    ''' appending a new item.
    ''' </summary>
    Private Sub updateKey(ByVal value As String, ByVal icon As Integer)
        If value.Equals("") Then Exit Sub

        Dim idx As Integer = -1
        ' FindString is a case-insensitive prefix search that returns the first matching item or
        ' -1.
        idx = StatusCombo.FindString(value)
        Dim re As Regex = New Regex("\s*-?([1-9]|1[0-6])$", RegexOptions.IgnoreCase)    ' test for a trailing icon number
        Dim iconMatch As Match = re.Match(value)
        ' A found item is rewritten only when value itself ends in an icon number, and then the
        ' whole item becomes value with the new icon.
        If (idx > -1) Then
            If iconMatch.Success Then
                StatusCombo.Items(idx) = re.Replace(value, icon.ToString())
            End If
        Else
            ' New entries get the icon after a comma, so "Home,40.5N73.9W" with icon 3 adds
            ' "Home,40.5N73.9W,3".
            StatusCombo.Items.Add(value + "," + icon.ToString())
        End If
    End Sub
End Class
