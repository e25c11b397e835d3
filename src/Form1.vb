' Runs a tray-resident price lookup window. On load, a background thread fetches one text feed and
' splits it into marquee text, game, product, server and faction lists, and two page addresses,
' handing each piece to the UI thread through delegate Invoke calls. Choosing a game filters the
' products, and choosing a product fills the server, faction and amount choices. Button1 turns the
' chosen IDs into a query string appended to the search page in the embedded browser. Each list
' control's index lines up with a parallel ID array (GameID, ProductID, ServerID, FactionID), so a
' list and its array are always refilled together.
Imports System.Net.Sockets
Imports System.uri
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Windows.Forms
Public Class Form1


    ''' <summary>
    ''' Delegate types like this one let GetData, running on thrMyThread, marshal calls onto the UI
    ''' thread through Me.Invoke, because controls may only be touched from the thread that created
    ''' them.
    ''' </summary>
    Delegate Sub NavCB(ByVal text As String)
    ''' <summary>
    ''' Worker thread for GetData: created with the form, started once at the end of Form1_Load,
    ''' then interrupted and aborted when the form is disposed.
    ''' </summary>
    Dim thrMyThread As New System.Threading.Thread _
            (AddressOf Me.GetData)

    
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hwnd As Long, _
                ByVal lpOperation As String, _
                ByVal lpFile As String, _
                ByVal lpParameters As String, _
                ByVal lpDirectory As String, _
                ByVal nShowCmd As Long) As Long


    ' Disables navigation sounds by editing the registry
    Public Sub DisableSound()

        Dim strLocation As String = "%SystemRoot%\Media\"
        Dim os As OperatingSystem = System.Environment.OSVersion()

        ' Only major version 5 with a minor above 0, or major version 6, gets a sound file name;
        ' any other version, such as 10.0, exits before the registry is touched.
        If os.Version.Major = 5 AndAlso os.Version.Minor > 0 Then
            strLocation += "Windows XP Start.wav"
        ElseIf os.Version.Major = 6 Then
            strLocation += "Windows Navigation Start.wav"
        Else
            Exit Sub
        End If

        Dim regKey As RegistryKey
        ' Opened writable (second argument True) under the current user's sound scheme, so the
        ' change affects only this user.
        regKey = Registry.CurrentUser.OpenSubKey("AppEvents\Schemes\Apps\Explorer\Navigating\.Current", True)

        ' Writing an empty default value under .Current leaves the Navigating event with no sound
        ' file to play.
        regKey.SetValue(Nothing, "", RegistryValueKind.ExpandString)
        regKey.Close()

    End Sub
    ' Enables navigation sounds by editing the registry
    Public Sub EnableSound()

        Dim strLocation As String = "%SystemRoot%\Media\"
        Dim os As OperatingSystem = System.Environment.OSVersion()

        ' Same version check as DisableSound, so the sound is restored only on the versions where
        ' it was muted.
        If os.Version.Major = 5 AndAlso os.Version.Minor > 0 Then
            strLocation += "Windows XP Start.wav"
        ElseIf os.Version.Major = 6 Then
            strLocation += "Windows Navigation Start.wav"
        Else
            Exit Sub
        End If

        Dim regKey As RegistryKey
        regKey = Registry.CurrentUser.OpenSubKey("AppEvents\Schemes\Apps\Explorer\Navigating\.Current", True)

        ' The path keeps %SystemRoot% unexpanded; the ExpandString kind lets readers of the value
        ' expand it to the Windows folder.
        regKey.SetValue(Nothing, strLocation, RegistryValueKind.ExpandString)
        regKey.Close()

    End Sub

    ''' <summary>
    ''' Hiding the tray icon first stops a stale icon lingering in the notification area;
    ''' EnableSound then undoes the DisableSound call made in Form1_Load.
    ''' </summary>
    Private Sub Form1_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        NotifyIcon.Visible = False
        EnableSound()
        ' Interrupt wakes the worker if it is blocked in a wait, and Abort then ends it if the
        ' feed download is still under way.
        thrMyThread.Interrupt()
        thrMyThread.Abort()
    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The process name is the main module's file name without its extension, which is the form
        ' GetProcessesByName matches.
        Dim moduleName As String = System.Diagnostics.Process.GetCurrentProcess.MainModule.ModuleName
        Dim processName As String = System.IO.Path.GetFileNameWithoutExtension(moduleName)

        Dim processes() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName(processName)

        If processes.Length > 1 Then
        End If

        ' The tray icon reuses the form icon and the NotifyMenu menu, and stays visible while the
        ' form lives, since minimizing hides the form entirely.
        NotifyIcon.Icon = Me.Icon
        NotifyIcon.ContextMenuStrip = NotifyMenu
        NotifyIcon.Visible = True

        ' Reparenting makes LoadingBox cover the form and puts each group inside its box, which
        ' the centring in Form1_Resize and the Panel2 paint handler relies on.
        LoadingBox.Parent = Me
        LoadingGroup.Parent = LoadingBox
        WebLoadingGroup.Parent = WebLoadingBox
        DisableSound()

        Dim Hidden As Boolean = False

        ' Opacity starts at 0; while Timer2 is enabled, Timer2_Tick adds 0.05 per tick, so a full
        ' fade-in takes 20 ticks.
        Opacity = 0

        ' Gives Panel2, the selection panel, 260 pixels and the browser panel the rest; a
        ' 1000-pixel-wide container puts the splitter at 740.
        SplitContainer1.SplitterDistance = SplitContainer1.Width - 260

        ' With PictureBox1 as parent, the marquee's transparent background shows the banner
        ' gradient; starting Left at the form width puts the text just past the right edge, ready
        ' for Timer1 to scroll it in.
        MarqueeLabel.Parent = PictureBox1
        MarqueeLabel.Top = 160

        MarqueeLabel.BackColor = Color.Transparent

        MarqueeLabel.Left = Width

        ' Transparent labels show the gradients their parents paint.
        Label1.BackColor = Color.Transparent
        Label2.BackColor = Color.Transparent
        Label3.BackColor = Color.Transparent
        Label4.BackColor = Color.Transparent
        Label7.BackColor = Color.Transparent

        ' Any command-line argument equal to -hide starts the form hidden, with only the tray icon
        ' showing.
        For Each argument As String In System.Environment.GetCommandLineArgs
            If argument = "-hide" Then
                Hidden = True
            End If
        Next

        If Hidden = True Then
            ' The main form is shown after Load, so the hide waits until Load is over.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide))
        Else
            Me.Show()
        End If

        ' The worker starts last, so the tray icon, the overlays and the form handle exist before
        ' GetData calls Me.Invoke.
        thrMyThread.Start()

    End Sub
    ''' <summary>
    ''' Target of NavCB; it runs on the UI thread when reached through Me.Invoke.
    ''' </summary>
    Private Sub Nav(ByVal text As String)
        Web1.Navigate(text)
    End Sub
    Delegate Sub SetMarqueeCB(ByVal text As String)
    Private Sub SetMarquee(ByVal text As String)
        MarqueeLabel.Text = text
    End Sub
    Delegate Sub SetStatusCB(ByVal text As String)
    Private Sub SetStatus(ByVal text As String)
        Status1.Text = text
    End Sub
    Delegate Sub DisplayLoadingCB(ByVal display As Boolean)
    Private Sub DisplayLoading(ByVal display As Boolean)
        LoadingBox.Visible = display
        LoadingGroup.Visible = display
    End Sub
    Delegate Sub UpdateListCB()
    ''' <summary>
    ''' Rebuilds the game combo box from Gamelist entries of the form id:name, keeping GameID(i)
    ''' aligned with item i. The entry 12:Chess adds Chess and sets GameID to 12. The earlier index
    ''' is restored if there was one; otherwise the first game is chosen, which raises
    ''' SelectedIndexChanged and fills the product list.
    ''' </summary>
    Private Sub UpdateList()
        Dim GameSelected As Integer = ComboBox1.SelectedIndex
        Dim GameInfo
        ComboBox1.Items.Clear()
        For count = 0 To UBound(Gamelist)
            GameInfo = Split(Gamelist(count), ":")
            ComboBox1.Items.Add(GameInfo(1))
            ReDim Preserve GameID(count)
            GameID(count) = GameInfo(0)
        Next
        If GameSelected <> -1 Then
            ComboBox1.SelectedIndex = GameSelected
        Else
            ComboBox1.SelectedIndex = 0
        End If

    End Sub
    Private Sub UpdateList2()
        Dim ProductCount As Integer = 0
        ' Product entries are id:game:server:faction:name:amounts. Only those whose second field
        ' equals the selected game's ID are listed, and their fields are stored at the matching
        ' ListBox1 index in the parallel Product arrays.
        Dim selectedgame As Integer = GameID(ComboBox1.SelectedIndex)
        Dim Parts
        ListBox1.Items.Clear()
        For count = 0 To UBound(Productlist)
            Parts = Split(Productlist(count), ":")
            ' The text field is converted for comparison with the Integer game ID, so a field such
            ' as 012 matches game 12.
            If Parts(1) = selectedgame Then
                ListBox1.Items.Add(Parts(4))
                ' ProductCount, not the loop counter, indexes the arrays, so they stay in step
                ' with ListBox1 items rather than with feed entries.
                ReDim Preserve ProductID(ProductCount)
                ProductID(ProductCount) = Parts(0)
                ReDim Preserve ProductServer(ProductCount)
                ProductServer(ProductCount) = Parts(2)
                ReDim Preserve ProductFaction(ProductCount)
                ProductFaction(ProductCount) = Parts(3)
                ReDim Preserve ProductAmount(ProductCount)
                ProductAmount(ProductCount) = Parts(5)
                ProductCount = ProductCount + 1
            End If
        Next
        ' The dependent lists are cleared because the new product list has no selection yet.
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ComboBox2.Items.Clear()
    End Sub
    Private Sub UpdateList3()
        ' Clearing ListBox1 leaves no product selected; UpdateList2 clears the other lists then.
        If ListBox1.SelectedIndex = -1 Then Exit Sub
        Dim EntryCount As Integer = 0
        ' Product IDs may carry a hyphen suffix, as in 7-3; the part before the hyphen must be
        ' numeric for this Integer conversion.
        Dim Selectedproduct = Split(ProductID(ListBox1.SelectedIndex), "-")
        Dim productNumber As Integer = Selectedproduct(0)
        Dim Parts
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ComboBox2.Items.Clear()

        ' A server group of 0 means the product needs no server, so ListBox2 stays empty, which
        ' Button1_Click reads as no server to send. Server entries are id:group:name, matched on
        ' the group, and the first match is selected.
        If ProductServer(ListBox1.SelectedIndex) > 0 Then
            For count = 0 To UBound(Serverlist)
                Parts = Split(Serverlist(count), ":")
                If Parts(1) = ProductServer(ListBox1.SelectedIndex) Then
                    ListBox2.Items.Add(Parts(2))
                    ReDim Preserve ServerID(EntryCount)
                    ServerID(EntryCount) = Parts(0)
                    EntryCount = EntryCount + 1
                End If
            Next
            ListBox2.SelectedIndex = 0
        End If

        ' The counter is reset so that FactionID starts at index 0, in step with ListBox3.
        EntryCount = 0

        ' Faction entries follow the same id:group:name layout, with group 0 meaning no faction
        ' choice.
        If ProductFaction(ListBox1.SelectedIndex) > 0 Then
            For count = 0 To UBound(Factionlist)
                Parts = Split(Factionlist(count), ":")
                If Parts(1) = ProductFaction(ListBox1.SelectedIndex) Then
                    ListBox3.Items.Add(Parts(2))
                    ReDim Preserve FactionID(EntryCount)
                    FactionID(EntryCount) = Parts(0)
                    EntryCount = EntryCount + 1
                End If
            Next
            ListBox3.SelectedIndex = 0
        End If
        EntryCount = 0

        ' The amounts field is a comma list. The list 100,200,500 gives three choices and selects
        ' index 2, the last; ten or more choices select the ninth, at index 8.
        If ProductAmount(ListBox1.SelectedIndex) <> "" Then
            Dim ProductAmounts = Split(ProductAmount(ListBox1.SelectedIndex), ",")
            For Count = 0 To UBound(ProductAmounts)
                ComboBox2.Items.Add(ProductAmounts(Count))
            Next
            ComboBox2.SelectedIndex = Math.Min(8, ComboBox2.Items.Count - 1)
        End If

    End Sub

    ''' <summary>
    ''' Runs on thrMyThread, so every control change goes through Me.Invoke; Invoke waits for the UI
    ''' thread, so the steps happen in the order written.
    ''' </summary>
    Private Sub GetData()
        Dim feed As String, sections
        Dim LoadingCB As DisplayLoadingCB
        Dim MarqueeCB As SetMarqueeCB
        Dim NavigateCB As NavCB
        Dim ListCB As UpdateListCB
        Dim StatusCB As SetStatusCB
        Try


            LoadingCB = New DisplayLoadingCB(AddressOf DisplayLoading)
            Me.Invoke(LoadingCB, New Object() {True})
            ' A status check that returns exactly DISABLED shows a message and then ends the whole
            ' program at once.
            If CNet2.OpenURL("http://www.statuscheck.example/client/check.txt") = "DISABLED" Then
                MsgBox("Software no longer available!")
                End
            End If

            feed = CNet.OpenURL("http://www.pricefeed.example/appfeed.php?data=marquee")

            ' Splitting on four dashes gives sections 0 to 6: the marquee text, four
            ' pipe-separated lists (games, products, servers, factions), then the home page and
            ' search page addresses. A feed with fewer sections raises an index error, which the
            ' Catch handles.
            sections = Split(feed, "----")
            MarqueeCB = New SetMarqueeCB(AddressOf SetMarquee)
            Me.Invoke(MarqueeCB, New Object() {sections(0)})
            Gamelist = Split(sections(1), "|")
            Productlist = Split(sections(2), "|")
            Serverlist = Split(sections(3), "|")
            Factionlist = Split(sections(4), "|")
            HomePage = sections(5)
            SearchPage = sections(6)
            NavigateCB = New NavCB(AddressOf Nav)
            Me.Invoke(NavigateCB, New Object() {HomePage})

            ListCB = New UpdateListCB(AddressOf UpdateList)
            Me.Invoke(ListCB, New Object() {})

            ' The loading overlay is hidden only after the lists are filled, so the selection
            ' controls are never exposed while empty.
            Me.Invoke(LoadingCB, New Object() {False})

            StatusCB = New SetStatusCB(AddressOf SetStatus)
            ' Counts are UBound plus one: three games give UBound 2 and report Games: 3.
            Me.Invoke(StatusCB, New Object() {"Client Ready [ Games: " & UBound(Gamelist) + 1 & " - Products: " & UBound(Productlist) + 1 & " - Servers: " & UBound(Serverlist) + 1 & " - Factions: " & UBound(Factionlist) + 1 & " factions ]"})
        Catch ex As System.Exception
            ' InvalidOperationException, which Invoke raises once the form's handle is gone, is
            ' passed over silently; any other error is shown in a message box.
            If ex.GetType.ToString <> "System.InvalidOperationException" Then
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Error")
            End If
        End Try

    End Sub


    Private Sub Form1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
    End Sub

    ''' <summary>
    ''' Keeps the banner and split container at the form width and stretches LoadingBox over the
    ''' whole form, with LoadingGroup centred 25 pixels above the middle; a 600-high box and a
    ''' 100-high group give Top 225.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize

        PictureBox1.Width = Width
        SplitContainer1.Width = Width
        ' The container fills the height left below PictureBox2, plus 7 pixels.
        SplitContainer1.Height = Height - PictureBox2.Height + 7


        LoadingBox.Left = 0
        LoadingBox.Top = 0
        LoadingBox.Height = Height
        LoadingBox.Width = Width

        LoadingGroup.Left = (LoadingBox.Width / 2) - (LoadingGroup.Width / 2)
        LoadingGroup.Top = (LoadingBox.Height / 2) - (LoadingGroup.Height / 2) - 25

        ' Minimizing hides the form to the tray; Showform brings it back. Not while Showform's
        ' fade-in runs: Mono raises Resize, still minimized, while Showform restores the window.
        If WindowState = FormWindowState.Minimized And Not Timer2.Enabled Then
            Me.Hide()
        End If

    End Sub
    
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        System.Diagnostics.Process.Start("http://www.pricefeed.example")
    End Sub

    ''' <summary>
    ''' Moves the marquee one pixel left per tick, and once it has fully left the left edge, puts it
    ''' back at the form's right edge; empty text leaves it where it is.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If MarqueeLabel.Text = "" Then
            Exit Sub
        End If
        MarqueeLabel.Left = MarqueeLabel.Left - 1
        ' A 300-wide label wraps when Left reaches -301.
        If MarqueeLabel.Left < (MarqueeLabel.Width * -1) Then
            MarqueeLabel.Left = Me.Width
        End If

    End Sub

    ''' <summary>
    ''' Disables itself once Opacity reaches 1, so each Showform call runs one fade.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        If Opacity >= 1 Then
            Timer2.Enabled = False
        Else
            Opacity = Opacity + 0.05
        End If
    End Sub
 
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        UpdateList3()
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        UpdateList2()
    End Sub 

    ''' <summary>
    ''' Layout is redone on every paint of Panel2. All the selection controls take ComboBox1's
    ''' width, which is the panel width minus four times ComboBox1's left margin: 260 minus 4 times
    ''' 10 gives 240.
    ''' </summary>
    Private Sub SplitContainer1_Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SplitContainer1.Panel2.Paint
        ComboBox1.Width = SplitContainer1.Panel2.Width - (ComboBox1.Left * 4)
        ListBox1.Width = ComboBox1.Width
        ListBox2.Width = ComboBox1.Width
        ListBox3.Width = ComboBox1.Width
        Button1.Width = ComboBox1.Width
        Button2.Width = ComboBox1.Width
        ComboBox2.Width = ComboBox1.Width

        ' WebLoadingBox covers the browser panel, and its group sits 10 pixels above the centre.
        WebLoadingBox.Left = 0
        WebLoadingBox.Top = 0
        WebLoadingBox.Height = SplitContainer1.Panel1.Height
        WebLoadingBox.Width = SplitContainer1.Panel1.Width

        WebLoadingGroup.Left = (WebLoadingBox.Width / 2) - (WebLoadingGroup.Width / 2)
        WebLoadingGroup.Top = (WebLoadingBox.Height / 2) - (WebLoadingGroup.Height / 2) - 10

        Dim rect As Rectangle = New Rectangle(0, 0, SplitContainer1.Panel2.Width, SplitContainer1.Panel2.Height)
        Dim theBrush As Brush
        theBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, System.Drawing.Color.Azure, Color.LightSkyBlue, System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(theBrush, rect)
        theBrush.Dispose()
    End Sub
    Private Sub Status1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Status1.Click

    End Sub
    ''' <summary>
    ''' Builds the query in a fixed order: game, product with an optional itemid, server, amount,
    ''' then faction. Each optional part is checked only when its list has entries. Game 4, product
    ''' 7-3, server 2 and amount 500 give
    ''' ?game=4&amp;product=7&amp;itemid=3&amp;server=2&amp;amount=500.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim SearchText As String
        Dim Amounts
        ' GameID is read before the product check, so a game must already be selected when the
        ' button is pressed.
        Dim selectedgame As Integer = GameID(ComboBox1.SelectedIndex)
        Dim Parts
        SearchText = "?game=" & selectedgame
        If ListBox1.SelectedIndex = -1 Then
            MsgBox("Please select a product", MsgBoxStyle.Critical, "Price Search")
            Exit Sub
        End If
        Parts = Split(ProductID(ListBox1.SelectedIndex), "-")
        If UBound(Parts) > 0 Then
            SearchText = SearchText & "&product=" & Parts(0) & "&itemid=" & Parts(1)
        Else
            SearchText = SearchText & "&product=" & Parts(0)
        End If

        If (ListBox2.SelectedIndex = -1) And (ListBox2.Items.Count > 0) Then
            MsgBox("Please select a server", MsgBoxStyle.Critical, "Price Search")
            Exit Sub
        End If
        If ListBox2.Items.Count > 0 Then
            SearchText = SearchText & "&server=" & ServerID(ListBox2.SelectedIndex)
        End If

        If (ComboBox2.SelectedIndex = -1) And (ComboBox2.Items.Count > 0) Then
            MsgBox("Please select an amount", MsgBoxStyle.Critical, "Price Search")
            Exit Sub
        End If
        If ComboBox2.Items.Count > 0 Then
            ' Only the first space-separated word of the amount text is sent, so 500 units sends
            ' 500.
            Amounts = Split(ComboBox2.Text, " ")
            SearchText = SearchText & "&amount=" & Amounts(0)
        End If

        If (ListBox3.SelectedIndex = -1) And (ListBox3.Items.Count > 0) Then
            MsgBox("Please select a faction", MsgBoxStyle.Critical, "Price Search")
            Exit Sub
        End If
        If ListBox3.Items.Count > 0 Then
            SearchText = SearchText & "&faction=" & FactionID(ListBox3.SelectedIndex)
        End If

        ' The click already runs on the UI thread, so Invoke runs Nav directly, and any error it
        ' raises is dropped.
        Try
            Dim NavigateCB As New NavCB(AddressOf Nav)
            Me.Invoke(NavigateCB, New Object() {SearchPage & SearchText})
        Catch ex As Exception
        End Try

    End Sub

    Private Sub LoadingBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadingBox.Click

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub Web1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles Web1.DocumentCompleted
    End Sub

    Private Sub Web1_EncryptionLevelChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Web1.EncryptionLevelChanged
    End Sub

    ''' <summary>
    ''' An http or https address containing neither the home page nor the search page address is
    ''' cancelled here and opened by the system's default handler. about:blank and other schemes
    ''' load in place. The test is containment, not prefix, so any URL that includes a feed page
    ''' address loads here.
    ''' </summary>
    Private Sub Web1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles Web1.Navigating
        If (InStr(e.Url.ToString, HomePage) = 0) And (InStr(e.Url.ToString, SearchPage) = 0) And (e.Url.ToString <> "about:blank") And (InStr(e.Url.ToString, "http://") <> 0 Or InStr(e.Url.ToString, "https://") <> 0) Then
            e.Cancel = True
            ' Only http and https addresses are passed to Process.Start; other schemes are
            ' cancelled without being opened.
            If e.Url.Scheme = Uri.UriSchemeHttp OrElse e.Url.Scheme = Uri.UriSchemeHttps Then
                System.Diagnostics.Process.Start(e.Url.AbsoluteUri)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The web overlay shows while ReadyState is below Interactive, that is Uninitialized or
    ''' Loading, and hides once the page is usable; each status text change triggers a re-check.
    ''' </summary>
    Private Sub Web1_StatusTextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Web1.StatusTextChanged
        If Web1.ReadyState < WebBrowserReadyState.Interactive Then
            WebLoadingBox.Visible = True
        Else
            WebLoadingBox.Visible = False
        End If
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

    Private Sub NotifyMenu_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles NotifyMenu.DoubleClick
    End Sub

    Private Sub NotifyMenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles NotifyMenu.Opening

    End Sub

    Private Sub NotifyIcon_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon.MouseDoubleClick
        Call Showform()
    End Sub
    ''' <summary>
    ''' Restores the form from the tray. Opacity is reset to 0 and Timer2 enabled before the window
    ''' is shown and restored, so it fades in; Form1_Resize reads Timer2.Enabled to tell this
    ''' restore apart from a minimize.
    ''' </summary>
    Private Sub Showform()
        Opacity = 0
        Timer2.Enabled = True
        Visible = True
        WindowState = FormWindowState.Normal
        ShowInTaskbar = True
        Focus()
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' HomePage comes from the feed, so before GetData finishes it is not yet set.
        Web1.Navigate(HomePage)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' ShowDialog blocks this form until the about box is closed.
        AboutBox1.ShowDialog()
    End Sub

    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        AboutBox1.ShowDialog()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click

    End Sub

    Private Sub LoadingBox_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles LoadingBox.Paint

        ' Paints the same Azure to LightSkyBlue gradient as Panel2 behind the loading group; the
        ' brush is disposed after each paint.
        Dim rect As Rectangle = New Rectangle(0, 0, LoadingBox.Width, LoadingBox.Height)
        Dim theBrush As Brush
        theBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, System.Drawing.Color.Azure, Color.LightSkyBlue, System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(theBrush, rect)
        theBrush.Dispose()
    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click

        ' Closing the main form disposes it, so Form1_Disposed restores the sound, and ends the program.
        Me.Close()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Shares Showform with the tray icon double-click, so both restore paths fade in the same
        ' way.
        Call Showform()
    End Sub

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub StatusStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles StatusStrip1.ItemClicked

    End Sub

    Private Sub StatusStrip1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles StatusStrip1.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, StatusStrip1.Width, StatusStrip1.Height)
        Dim theBrush As Brush
        ' The status bar uses an orange to light yellow gradient running the other diagonal way.
        theBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, System.Drawing.Color.Orange, Color.LightYellow, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(theBrush, rect)
        theBrush.Dispose()
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Dim rect As Rectangle = New Rectangle(0, 0, PictureBox1.Width, PictureBox1.Height)
        Dim theBrush As Brush
        ' The banner behind the marquee is a gradient between two close shades of dark blue.
        theBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, Color.FromArgb(41, 57, 85), Color.FromArgb(49, 67, 97), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(theBrush, rect)
        theBrush.Dispose()
    End Sub

    Private Sub PictureBox1_ParentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.ParentChanged 

    End Sub

    Private Sub WebLoadingBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebLoadingBox.Click

    End Sub

    Private Sub WebLoadingBox_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles WebLoadingBox.Paint
         
        Dim rect As Rectangle = New Rectangle(0, 0, WebLoadingBox.Width, WebLoadingBox.Height)
        Dim theBrush As Brush
        ' The browser-loading overlay uses a light gray gradient, set apart from the blue
        ' selection panel.
        theBrush = New System.Drawing.Drawing2D.LinearGradientBrush(rect, Color.White, Color.FromArgb(220, 220, 220), System.Drawing.Drawing2D.LinearGradientMode.BackwardDiagonal)
        e.Graphics.FillRectangle(theBrush, rect)
        theBrush.Dispose()
    End Sub
End Class
