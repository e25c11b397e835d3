Imports System.Diagnostics
Imports System.Reflection
Imports System.Threading
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' What the client does, one test for each, through Form1 against the price feed stand-in (stubs/with-stubs runs them).
''' All in one class, so that xunit runs them one at a time.
''' </summary>
Public Class Form1Tests
    ''' <summary>
    ''' This is compared with the about box's product name label and used as the window name that
    ''' xdotool searches for, so it has to match both the product name and the client's window
    ''' title.
    ''' </summary>
    Private Const Title As String = "RenneRix Virtual Currency Price Checker"
    ''' <summary>
    ''' This key lives under the current user, and its default value is the one the sound test
    ''' watches the client change while it runs and on exit.
    ''' </summary>
    Private Const SoundKey As String = "AppEvents\Schemes\Apps\Explorer\Navigating\.Current"

    ' Pumps messages until the condition holds, for 20 seconds at most.
    Private Shared Sub WaitFor(ByVal condition As Func(Of Boolean))
        ' DoEvents runs the form's timers and pending events on this thread, which lets loading
        ' and animations move on while the test waits.
        Dim deadline = Now.AddSeconds(20)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        ' Checking the condition again here, instead of trusting the loop exit, makes a timeout
        ' fail the test with "timed out" rather than return quietly, and it means each condition
        ' is called at least twice.
        Assert.True(condition(), "timed out")
    End Sub

    ' Form1 shown as the program shows it, once its feed has loaded.
    Private Shared Function Loaded() As RenneRix.Form1
        Dim form As New RenneRix.Form1()
        form.Show()
        ' The status line gets its Client Ready text once the feed has been read, so every test
        ' that uses this helper starts from filled lists.
        WaitFor(Function() form.Status1.Text.StartsWith("Client Ready"))
        Return form
    End Function

    ' Runs the action, handing each modal dialog that it opens to answer, which closes it.
    Private Shared Sub Answering(ByVal action As Action, ByVal answer As Action(Of Form))
        ' A Windows Forms timer ticks on the UI thread, so it still fires while the action is
        ' blocked inside a modal dialog's own message loop.
        Using timer As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler timer.Tick, Sub()
                                       ' ToList takes a snapshot of the open modal forms before
                                       ' any is answered, because closing a dialog changes
                                       ' Application.OpenForms during the loop.
                                       For Each dialog In Application.OpenForms.OfType(Of Form)().Where(Function(f) f.Modal).ToList()
                                           answer(dialog)
                                       Next
                                   End Sub
            timer.Start()
            ' When the action returns, the Using block disposes the timer and stops its ticks, so
            ' dialogs shown after that are not answered.
            action()
        End Using
    End Sub

    ' The texts of the message boxes that the action shows.
    Private Shared Function Messages(ByVal action As Action) As List(Of String)
        Dim texts As New List(Of String)
        Answering(action, Sub(box)
                              ' The text is read by reflection from a non-public msgbox_text field
                              ' of the box's form type, which ties this helper to a runtime whose
                              ' message box has that field.
                              texts.Add(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                              box.Close()
                          End Sub)
        Return texts
    End Function

    ''' <summary>
    ''' Turns a list control's items into strings so that Assert.Equal can compare them element by
    ''' element with an array literal.
    ''' </summary>
    Private Shared Function Items(ByVal list As IList) As String()
        Return list.Cast(Of Object)().Select(Function(item) item.ToString()).ToArray()
    End Function

    <Fact>
    Public Sub StartLoadsTheFeed()
        Using form = Loaded()
            Assert.True(form.NotifyIcon.Visible)
            Assert.False(form.LoadingBox.Visible)
            Assert.StartsWith("Welcome to the price checker", form.MarqueeLabel.Text)
            Assert.Equal({"Starfall Online", "Iron Realms", "Mystic Seas"}, Items(form.ComboBox1.Items))
            Assert.Equal(0, form.ComboBox1.SelectedIndex)
            Assert.Equal({"Starfall Gold", "Starfall Power Leveling"}, Items(form.ListBox1.Items))
            ' The products add up to 5 because the first two games list two products each and the
            ' third game lists one.
            Assert.Equal("Client Ready [ Games: 3 - Products: 5 - Servers: 4 - Factions: 4 factions ]", form.Status1.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAGameListsOnlyItsProducts()
        Using form = Loaded()
            ' A product is selected first, so the test shows that changing the game also clears
            ' the server, faction and amount lists filled for the earlier product.
            form.ListBox1.SelectedIndex = 0
            form.ComboBox1.SelectedIndex = 1
            Assert.Equal({"Iron Ore", "Iron Crowns"}, Items(form.ListBox1.Items))
            Assert.Empty(form.ListBox2.Items)
            Assert.Empty(form.ListBox3.Items)
            Assert.Empty(form.ComboBox2.Items)
        End Using
    End Sub

    <Fact>
    Public Sub ChoosingAProductListsItsServersFactionsAndAmounts()
        Using form = Loaded()
            form.ListBox1.SelectedIndex = 0
            Assert.Equal({"Aurora", "Borealis"}, Items(form.ListBox2.Items))
            Assert.Equal({"Order", "Chaos"}, Items(form.ListBox3.Items))
            Assert.Equal(0, form.ListBox2.SelectedIndex)
            Assert.Equal(0, form.ListBox3.SelectedIndex)
            Assert.Equal(10, form.ComboBox2.Items.Count)
            Assert.Equal("10000 gold", form.ComboBox2.Text)

            ' Server and faction group 0, no amounts.
            form.ListBox1.SelectedIndex = 1
            Assert.Empty(form.ListBox2.Items)
            Assert.Empty(form.ListBox3.Items)
            Assert.Empty(form.ComboBox2.Items)

            ' Fewer than nine amounts: the last is chosen.
            form.ComboBox1.SelectedIndex = 2
            ' Choosing the third game has already refilled ListBox1, so index 0 is that game's
            ' only product.
            form.ListBox1.SelectedIndex = 0
            Assert.Equal("100 pearls", form.ComboBox2.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SearchNamesWhatIsMissing()
        Using form = Loaded()
            ' With no product selected, the search button shows exactly one message box; once a
            ' product is chosen, the click shows no modal dialog at all.
            Assert.Equal({"Please select a product"}, Messages(AddressOf form.Button1.PerformClick))
            form.ListBox1.SelectedIndex = 0
            Assert.Empty(Messages(AddressOf form.Button1.PerformClick))
        End Using
    End Sub

    <Fact>
    Public Sub AboutOpensTheAboutBox()
        Using form = Loaded()
            Dim shown As String = Nothing
            ' The about box opens modally, so Answering's timer catches it, and the OK click
            ' closes it through the box's own handler.
            Answering(AddressOf form.Button2.PerformClick, Sub(about)
                                                               Dim box = DirectCast(about, RenneRix.AboutBox1)
                                                               shown = box.LabelProductName.Text & " " & box.LabelVersion.Text
                                                               box.OKButton.PerformClick()
                                                           End Sub)
            ' The version text comes from the assembly version that the about box reads when it
            ' loads.
            Assert.Equal(Title & " Version 1.0.0.0", shown)
            ' This confirms that the OK handler closed the box and did not leave it open.
            Assert.DoesNotContain(Application.OpenForms.OfType(Of Form)(), Function(f) f.Modal)
        End Using
    End Sub

    <Fact>
    Public Sub MinimizingHidesToTheTrayAndShowBringsItBack()
        Using form = Loaded()
            ' Waits for any Timer2 fade already running to end before minimizing; the later
            ' asserts show that Timer2 raises Opacity to 1.
            WaitFor(Function() Not form.Timer2.Enabled)
            form.WindowState = FormWindowState.Minimized
            ' Minimizing is expected to hide the form to the tray, so Visible turns false.
            WaitFor(Function() Not form.Visible)

            ' The tray menu item shows the window again, and Timer2 is already running with
            ' Opacity below 1 when the click returns.
            form.ToolStripMenuItem1.PerformClick()
            Assert.True(form.Timer2.Enabled)
            Assert.True(form.Opacity < 1)
            ' The fade has finished once the window is visible, restored to Normal and fully
            ' opaque.
            WaitFor(Function() form.Visible AndAlso form.WindowState = FormWindowState.Normal AndAlso form.Opacity >= 1)
        End Using
    End Sub

    <Fact>
    Public Sub HideStartsInTheTrayOnly()
        ' Sends the closing of the other tests' windows to the display, so the windows with Form1's
        ' title are the client's.
        Application.DoEvents()
        Dim client = Process.Start(New ProcessStartInfo("mono", "RenneRix.exe -hide") With {
            .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory, .UseShellExecute = False})
        Try
            Dim windows = Function(visible As String) As String
                              ' xdotool prints the ids of windows whose name matches the title,
                              ' and with --onlyvisible only the mapped ones, so an empty result
                              ' there means the window exists but is not shown.
                              Dim xdotool = Process.Start(New ProcessStartInfo("xdotool", $"search {visible} --name ""{Title}""") With {
                                  .UseShellExecute = False, .RedirectStandardOutput = True})
                              Dim found = xdotool.StandardOutput.ReadToEnd()
                              xdotool.WaitForExit()
                              Return found
                          End Function
            WaitFor(Function() windows("") <> "")
            ' After the window first appears, three seconds pass, so the check sees the state the
            ' client settles in.
            Thread.Sleep(3000)
            Assert.Equal("", windows("--onlyvisible"))
        Finally
            ' Kill also runs when an assertion fails, so no client process outlives the test.
            client.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub SoundIsSilencedWhileTheClientRuns()
        ' The key is opened afresh each time, as the client closes it; Mono reads an empty value back as Nothing.
        Dim value = Function() If(Registry.CurrentUser.OpenSubKey(SoundKey).GetValue(Nothing, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames), "")
        ' The value is written as an ExpandString named "before", so the client's own writes can
        ' be told apart from the starting value.
        Dim setBefore = Sub() Registry.CurrentUser.OpenSubKey(SoundKey, True).SetValue(Nothing, "before", RegistryValueKind.ExpandString)
        setBefore()
        ' DisableSound and EnableSound touch the key only on the versions that they name.
        Dim os = Environment.OSVersion.Version
        ' Version 5.1 and later 5.x versions expect the XP start sound, and every 6.x version
        ' expects the Navigation Start sound; on any other version stock is Nothing and the value
        ' must stay "before".
        Dim stock = If(os.Major = 5 AndAlso os.Minor > 0, "%SystemRoot%\Media\Windows XP Start.wav",
                       If(os.Major = 6, "%SystemRoot%\Media\Windows Navigation Start.wav", Nothing))

        Dim form = Loaded()
        Assert.Equal(If(stock Is Nothing, "before", ""), value())
        form.Close()
        ' On the named versions, closing the form writes the stock sound path and not the "before"
        ' value the client found.
        Assert.Equal(If(stock, "before"), value())

        ' The value is reset so that the second run starts from "before" again, not from the stock
        ' path the first close wrote.
        setBefore()
        form = Loaded()
        ' Exiting from the tray menu must dispose the form and leave the same value that closing
        ' the window leaves.
        form.ToolStripMenuItem3.PerformClick()
        Assert.True(form.IsDisposed)
        Assert.Equal(If(stock, "before"), value())
    End Sub

    <Fact>
    Public Sub AFailedRequestReachesItsCaller()
        ' The stand-in answers 404 for any other address.
        Dim address = "http://www.pricefeed.example/missing.php"
        ' CNet.OpenURL lets the WebException from the 404 reach the caller and shows no message
        ' box, which the empty list proves.
        Assert.Empty(Messages(Sub() Assert.ThrowsAny(Of Net.WebException)(Function() RenneRix.CNet.OpenURL(address))))
        ' CNet2.OpenURL returns Nothing for the same failed request instead of throwing.
        Assert.Null(RenneRix.CNet2.OpenURL(address))
    End Sub
End Class
