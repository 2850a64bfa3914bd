Imports System.Drawing
Imports System.Reflection
Imports Ionic.Zip
Imports NUnit.Framework
Imports NUnit.Framework.Constraints
Imports Open_i_Source_Code

''' <summary>
''' These tests drive the program's main window, Form1's default instance, through its controls. A
''' timer answers the modal windows: each message box is recorded and closed with OK, a font dialog
''' is closed with OK, and each file dialog is given the next name queued in files.
''' </summary>
<TestFixture>
Public Class Form1Tests
    ''' <summary>
    ''' Folder holding the iTunes.exe and plutil.exe the tests run, resolved four levels above the
    ''' test output directory.
    ''' </summary>
    Private Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(TestContext.CurrentContext.TestDirectory, "../../../../stubs"))
    Private Shared ReadOnly Home As String = Environment.GetEnvironmentVariable("HOME")
    ''' <summary>
    ''' WaitForPreference expects running iTunes.exe to leave exactly one carrier-testing line in
    ''' this file under HOME.
    ''' </summary>
    Private Shared ReadOnly Prefs As String = Path.Combine(Home, "iTunes.prefs")
    ''' <summary>
    ''' Built reads every package from here, so SetUp empties it and each test sees only the
    ''' packages it built.
    ''' </summary>
    Private Shared ReadOnly Desktop As String = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
    ''' <summary>
    ''' LogoFromFileCopiesChosenImages queues the bare name "Logo.png" and expects this full path
    ''' back, so the etched-logo dialog must open in this folder.
    ''' </summary>
    Private Shared ReadOnly ShippedLogo As String = Path.Combine(TestContext.CurrentContext.TestDirectory, "ZeppelinLogos", "Logo.png")
    ''' <summary>
    ''' Form1's default instance, the same object Form2 writes through Form1.itunespath and
    ''' Form1.plutilpath, so those writes are visible here.
    ''' </summary>
    Private form As Form1
    ''' <summary>
    ''' Text of each message box in the order shown, so messages.Last() is the most recent; TearDown
    ''' clears it.
    ''' </summary>
    Private messages As New List(Of String)
    ''' <summary>
    ''' One name per file dialog, consumed in order; a test queues the name before the click that
    ''' opens the dialog, because the dialog is answered while that click is still running.
    ''' </summary>
    Private files As New Queue(Of String)
    Private shownDialog As Form
    ''' <summary>
    ''' Tick is a Windows Forms timer event, so it fires on the UI thread even while a modal dialog
    ''' pumps messages inside PerformClick, which is how Answer reaches those dialogs.
    ''' </summary>
    Private WithEvents closer As New Timer With {.Interval = 100}

    <SetUp>
    Public Sub StartBuilder()
        Directory.CreateDirectory(Desktop)
        For Each name In Directory.GetFiles(Desktop)
            File.Delete(name)
        Next
        ' File.Delete does nothing when the file is missing; removing it makes WaitForPreference
        ' see only this test's write.
        File.Delete(Prefs)
        ' My.MyProject and its Forms property are not public outside the application assembly, so
        ' they are reached by reflection.
        Dim forms = GetType(Form1).Assembly.GetType("Open_i_Source_Code.My.MyProject").GetProperty("Forms", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing)
        ' The My.Forms getter makes a new Form1 when the last one was disposed, so each test
        ' starts after TearDown's Close with fresh control state.
        form = forms.GetType().GetProperty("Form1").GetValue(forms)
        form.Show()
        ' The timer must run before Button1 is clicked, because Start shows the "Could not find"
        ' message boxes modally and would otherwise block SetUp.
        closer.Start()
        Click("Button1")
        ' Start found no plutil.exe, so the path is given afterwards; Create refuses to run while
        ' it is empty.
        form.plutilpath = Path.Combine(Stubs, "plutil.exe")
    End Sub

    <TearDown>
    Public Sub CloseWindows()
        ' The list is copied first because closing a form removes it from Application.OpenForms
        ' during the loop.
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            open.Close()
        Next
        messages.Clear()
        ' Puts the culture back after CreateFromStockLists switches to de-DE, so later tests name
        ' packages with a dot.
        Globalization.CultureInfo.CurrentCulture = Globalization.CultureInfo.InvariantCulture
    End Sub

    ''' <summary>
    ''' Each tick answers every open window once: message boxes are recorded and closed, forms with
    ''' an OK button get it clicked, and file dialogs get the next queued name.
    ''' </summary>
    Private Sub Answer(sender As Object, e As EventArgs) Handles closer.Tick
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            Dim inside = AllControls(open)
            ' The ampersand is stripped because a mnemonic may label the button "&Open".
            Dim openButton = inside.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
            Dim okButton = inside.OfType(Of Button).FirstOrDefault(Function(b) b.Text = "OK")
            ' Message boxes are tested first, so they are recorded rather than only clicked; Mono
            ' keeps the text in a private field, and setting DialogResult ends the modal loop.
            If open.GetType().Name = "MessageBoxForm" Then
                messages.Add(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open))
                open.DialogResult = DialogResult.OK
            ElseIf okButton IsNot Nothing Then
                okButton.PerformClick()
            ElseIf openButton IsNot Nothing AndAlso files.Count > 0 Then
                ' A file dialog is answered one tick after it shows, once Mono has filled its file
                ' view; an earlier click can deadlock with the view's thumbnail thread.
                If open Is shownDialog Then
                    ' The editable combo box is the dialog's file name box.
                    inside.OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = files.Dequeue()
                    ' Cleared so the next file dialog again waits one tick.
                    shownDialog = Nothing
                    openButton.PerformClick()
                Else
                    shownDialog = open
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Depth first, each parent before its children, so Answer can search nested buttons and combo
    ''' boxes.
    ''' </summary>
    Private Shared Function AllControls(parent As Control) As List(Of Control)
        Dim found As New List(Of Control)
        For Each child As Control In parent.Controls
            found.Add(child)
            found.AddRange(AllControls(child))
        Next
        Return found
    End Function

    Private Function Ctl(Of T As Control)(name As String, Optional owner As Form = Nothing) As T
        ' Searches nested controls and takes the first match; an unknown name throws because the
        ' result array is empty.
        Return CType(If(owner, form).Controls.Find(name, True)(0), T)
    End Function

    Private Sub Click(name As String, Optional owner As Form = Nothing)
        ' PerformClick runs the handler synchronously; any dialog it opens is answered by the
        ' timer before this returns.
        Ctl(Of Button)(name, owner).PerformClick()
    End Sub

    ''' <summary>Makes name.bundle with XML plists at version 1.0 and one FSO and one TS image.</summary>
    Private Shared Function MakeBundle(name As String) As String
        ' CreateDirectory succeeds when the folder exists and WriteAllText overwrites, so a reused
        ' name yields the same fresh bundle.
        Dim bundle = Path.Combine(Path.GetTempPath(), "bundles", name + ".bundle")
        Directory.CreateDirectory(bundle)
        ' Both CFBundle keys start at 1.0, one element per tab-indented line joined with line
        ' feeds, which AssertVersions later trims.
        Dim plist = String.Join(vbLf, "<?xml version=""1.0"" encoding=""UTF-8""?>", "<plist version=""1.0"">", "<dict>",
            vbTab + "<key>CFBundleShortVersionString</key>", vbTab + "<string>1.0</string>",
            vbTab + "<key>CFBundleVersion</key>", vbTab + "<string>1.0</string>", "</dict>", "</plist>")
        File.WriteAllText(Path.Combine(bundle, "Info.plist"), plist)
        File.WriteAllText(Path.Combine(bundle, "version.plist"), plist)
        ' The logos hold the text "old", not images, so tests can tell replaced logos by the PNG
        ' signature and untouched ones by byte equality.
        File.WriteAllText(Path.Combine(bundle, "FSO_LOGO.png"), "old")
        File.WriteAllText(Path.Combine(bundle, "TS_LOGO.png"), "old")
        Return bundle
    End Function

    Private Sub UseTextLogos()
        ' RadioButton2 switches to text logos, which then need both TextBox5 and TextBox6 filled.
        Ctl(Of RadioButton)("RadioButton2").Checked = True
        Ctl(Of TextBox)("TextBox5").Text = "CARRIER"
        Ctl(Of TextBox)("TextBox6").Text = "ETCHED"
    End Sub

    Private Sub Create(version As String)
        Ctl(Of TextBox)("TextBox1").Text = version
        ' Entering version 2 and clicking Button9 gives, e.g., Name_2.1.ipcc with
        ' CFBundleShortVersionString 2.1.0 and CFBundleVersion 2.1.
        Click("Button9")
    End Sub

    ''' <summary>Returns the files of the package's bundle by name.</summary>
    Private Shared Function Built(package As String, bundle As String) As Dictionary(Of String, Byte())
        Dim found As New Dictionary(Of String, Byte())
        Using zip = ZipFile.Read(Path.Combine(Desktop, package))
            ' Only files inside Payload/<bundle>.bundle/ are kept; keys are bare file names, so
            ' same-named files in subfolders overwrite each other.
            For Each entry In zip.Where(Function(z) z.FileName.StartsWith("Payload/" + bundle + ".bundle/") And Not z.IsDirectory)
                Dim data As New MemoryStream
                entry.Extract(data)
                found(Path.GetFileName(entry.FileName)) = data.ToArray()
            Next
        End Using
        Return found
    End Function

    ''' <summary>Checks both raised versions in version.plist and Info.plist, and that Info.plist is binary again.</summary>
    Private Shared Sub AssertVersions(bundle As Dictionary(Of String, Byte()), shortVersion As String, bundleVersion As String)
        Dim lines = System.Text.Encoding.UTF8.GetString(bundle("version.plist")).Split(CChar(vbLf)).Select(Function(l) l.Trim()).ToList()
        Assert.That(lines(lines.IndexOf("<key>CFBundleShortVersionString</key>") + 1), [Is].EqualTo("<string>" + shortVersion + "</string>"))
        Assert.That(lines(lines.IndexOf("<key>CFBundleVersion</key>") + 1), [Is].EqualTo("<string>" + bundleVersion + "</string>"))
        Dim info = System.Text.Encoding.UTF8.GetString(bundle("Info.plist"))
        ' "bplist00" is the binary plist header, and both version strings must still appear as
        ' text inside it.
        Assert.That(info, Does.StartWith("bplist00").And.Contains(shortVersion).And.Contains(bundleVersion))
    End Sub

    ''' <summary>Reads the file each time a waiting constraint asks, as "" while it is missing.</summary>
    Private Shared Function Contents(name As String) As ActualValueDelegate(Of String)
        ' A delegate, so the After constraint rereads the file on each poll instead of once.
        Return Function() If(File.Exists(name), File.ReadAllText(name), "")
    End Function

    Private Shared Sub WaitForPreference()
        ' Polls every 100 ms for up to 5 s because iTunes.exe runs as a separate process.
        Assert.That(Contents(Prefs), [Is].EqualTo("carrier-testing=1" + vbLf).After(5000, 100))
    End Sub

    <Test>
    Public Sub StartBackAndLogoModes()
        Assert.That(Ctl(Of Panel)("Panel1").Visible, [Is].True)
        ' SetUp has already clicked Start, so the form shows its full 500 by 570 layout.
        Assert.That(form.Size, [Is].EqualTo(New Size(500, 570)))
        Assert.That(messages, Has.Some.StartsWith("Could not find iTunes.exe").And.Some.StartsWith("Could not find plutil.exe"))
        Ctl(Of RadioButton)("RadioButton2").Checked = True
        Assert.That(messages.Last(), [Is].EqualTo("Be Careful, This is very Buggy"))
        ' Text logos disable GroupBox2 and enable GroupBox3.
        Assert.That({Ctl(Of GroupBox)("GroupBox2").Enabled, Ctl(Of GroupBox)("GroupBox3").Enabled}, [Is].EqualTo({False, True}))
        Ctl(Of TextBox)("TextBox6").Text = "ETCHED"
        ' With etched text typed, Button7 renders an image into PictureBox4.
        Click("Button7")
        Assert.That(Ctl(Of PictureBox)("PictureBox4").Image, [Is].Not.Null)
        ' Button8 hides Panel1 and brings back the Start button, so Start can be clicked again
        ' with the iTunes path set.
        Click("Button8")
        Assert.That(Ctl(Of Panel)("Panel1").Visible, [Is].False)
        Assert.That(Ctl(Of Button)("Button1").Visible, [Is].True)
        form.itunespath = Path.Combine(Stubs, "iTunes.exe")
        Click("Button1")
        WaitForPreference()
    End Sub

    <Test>
    Public Sub LinkReachesBrowser()
        Dim log = Path.Combine(Home, "xdg-open.log")
        File.Delete(log)
        Click("Button8")
        ' OnClick is protected, so it is invoked by reflection; the link target is then expected
        ' in xdg-open.log under HOME.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctl(Of LinkLabel)("LinkLabel1"), {EventArgs.Empty})
        Assert.That(Contents(log), Does.Contain("https://twitter.com/SampleMaker").After(5000, 100))
    End Sub

    <Test>
    Public Sub AdvancedGivesToolPaths()
        ' Emptied so a successful Create can only come from the path Form2 supplies.
        form.plutilpath = ""
        Click("Button10")
        ' Button10 must have opened exactly one Advanced window.
        Dim advanced = Application.OpenForms.OfType(Of Form2)().Single()
        files.Enqueue(Path.Combine(Stubs, "iTunes.exe"))
        Click("Button1", advanced)
        files.Enqueue(Path.Combine(Stubs, "plutil.exe"))
        Click("Button2", advanced)
        Assert.That(form.itunespath, [Is].EqualTo(Path.Combine(Stubs, "iTunes.exe")))
        WaitForPreference()
        Ctl(Of TextBox)("TextBox2").Text = MakeBundle("Advanced")
        UseTextLogos()
        Create("2")
        ' Create succeeding shows Form2's plutil path reached the default Form1.
        AssertVersions(Built("Advanced_2.1.ipcc", "Advanced"), "2.1.0", "2.1")
    End Sub

    <TestCase(False)>
    <TestCase(True)>
    Public Sub CreateFromBundleFolder(ios6 As Boolean)
        ' Earlier is built first so the later package can be checked for leftover files from the
        ' previous run.
        Dim bundle = MakeBundle("Folder")
        Ctl(Of CheckBox)("CheckBox1").Checked = ios6
        UseTextLogos()
        Ctl(Of TextBox)("TextBox2").Text = MakeBundle("Earlier")
        Create("2")
        Ctl(Of TextBox)("TextBox2").Text = bundle
        Create("2")
        Dim custom = Built("Folder_2.1.ipcc", "Folder")
        AssertVersions(custom, "2.1.0", "2.1")
        ' The customised bundle gains an @2x copy of each logo, six files in all.
        Assert.That(custom.Keys, [Is].EquivalentTo({"Info.plist", "version.plist", "FSO_LOGO.png", "FSO_LOGO@2x.png", "TS_LOGO.png", "TS_LOGO@2x.png"}))
        For Each logo In custom.Keys.Where(Function(k) k.EndsWith(".png"))
            ' Every logo must begin with the PNG signature, replacing the "old" text.
            Assert.That(custom(logo).Take(4), [Is].EqualTo(New Byte() {&H89, &H50, &H4E, &H47}), logo)
        Next
        ' The original package must hold none of Earlier's files.
        Using zip = ZipFile.Read(Path.Combine(Desktop, "Folder_original.ipcc"))
            Assert.That(zip.EntryFileNames, Has.None.Contains("Earlier"))
        End Using
        Dim original = Built("Folder_original.ipcc", "Folder")
        ' The original package keeps the chosen bundle byte for byte.
        Assert.That(original.Keys, [Is].EquivalentTo(Directory.GetFiles(bundle).Select(Function(f) Path.GetFileName(f))))
        For Each name In original.Keys
            Assert.That(original(name), [Is].EqualTo(File.ReadAllBytes(Path.Combine(bundle, name))), name)
        Next
    End Sub

    <TestCase(False)>
    <TestCase(True)>
    Public Sub CreateFromStockLists(ios6 As Boolean)
        Dim devices = Ctl(Of ComboBox)("ComboBox1")
        Dim carriers = Ctl(Of ComboBox)("ComboBox2")
        For Each device In {"iPad", "iPhone"}
            devices.SelectedItem = device
            ' Both devices list the same single carrier, Carrier.
            Assert.That(carriers.Items, [Is].EqualTo({"Carrier"}), device)
        Next
        carriers.SelectedIndex = 0
        Ctl(Of CheckBox)("CheckBox1").Checked = ios6
        UseTextLogos()
        ' A locale with a decimal comma names the package with it, but the plists keep the dot.
        Globalization.CultureInfo.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Create("5")
        ' Under de-DE, version 5 names the package Carrier_5,1.ipcc while the plists keep 5.1.0
        ' and 5.1.
        AssertVersions(Built("Carrier_5,1.ipcc", "Carrier"), "5.1.0", "5.1")
        ' The original Carrier package's bundle holds exactly four files.
        Assert.That(Built("Carrier_original.ipcc", "Carrier"), Has.Count.EqualTo(4))
    End Sub

    <Test>
    Public Sub LogoFromFileCopiesChosenImages()
        Dim black = Path.Combine(Path.GetTempPath(), "black.png")
        ' A 4 by 2 bitmap, so PictureBox3 can be checked to show this image by its size.
        Using image As New Bitmap(4, 2)
            image.SetPixel(0, 0, Color.Red)
            image.Save(black, Imaging.ImageFormat.Png)
        End Using
        files.Enqueue(black)
        Click("Button4")
        files.Enqueue("Logo.png")
        Click("Button5")
        ' Button4 sets blackPath and Button5 sets etchedPath, each from its own dialog.
        Assert.That({form.blackPath, form.etchedPath}, [Is].EqualTo({black, ShippedLogo}))
        Assert.That(Ctl(Of PictureBox)("PictureBox3").Image.Size, [Is].EqualTo(New Size(4, 2)))
        Assert.That(Ctl(Of PictureBox)("PictureBox4").Image, [Is].Not.Null)
        Ctl(Of TextBox)("TextBox2").Text = MakeBundle("Files")
        Create("2")
        Dim custom = Built("Files_2.1.ipcc", "Files")
        For Each logo In {"FSO_LOGO.png", "FSO_LOGO@2x.png", "TS_LOGO.png", "TS_LOGO@2x.png"}
            ' Chosen images are copied unchanged: every FSO logo, @2x included, matches the black
            ' file and every TS logo matches the shipped logo.
            Assert.That(custom(logo), [Is].EqualTo(File.ReadAllBytes(If(logo.StartsWith("FSO"), black, ShippedLogo))), logo)
        Next
    End Sub

    <Test>
    Public Sub CreateRefusesIncompleteInput()
        ' Each step fixes one input, so the messages show the order of Create's checks: version,
        ' bundle, logos, logo texts, plutil, then copying.
        Create("two")
        Assert.That(messages.Last(), [Is].EqualTo("Invaild Carrier Bundle Version."))
        Create("2")
        Assert.That(messages.Last(), [Is].EqualTo("Please choose carrier bundle to modify."))
        Ctl(Of TextBox)("TextBox2").Text = MakeBundle("Refused")
        files.Enqueue(ShippedLogo)
        ' Choosing only the etched logo still leaves the logos incomplete.
        Click("Button5")
        Create("2")
        Assert.That(messages.Last(), [Is].EqualTo("Please choose carrier logos."))
        UseTextLogos()
        Ctl(Of TextBox)("TextBox6").Text = ""
        Create("2")
        Assert.That(messages.Last(), [Is].EqualTo("Please type carrier logo texts."))
        Ctl(Of TextBox)("TextBox6").Text = "ETCHED"
        form.plutilpath = ""
        ' plutil is checked only after all inputs pass.
        Create("2")
        Assert.That(messages.Last(), [Is].EqualTo("Could not find plutil.exe. Please provide the file manually in ""Advanced""."))
        form.plutilpath = Path.Combine(Stubs, "plutil.exe")
        Ctl(Of TextBox)("TextBox2").Text = ""
        Ctl(Of ComboBox)("ComboBox1").SelectedItem = "iPhone"
        ' An unknown carrier with no bundle folder makes the copy fail.
        Ctl(Of ComboBox)("ComboBox2").Text = "Missing"
        Create("2")
        Assert.That(messages.Last(), [Is].EqualTo("Error copying directory"))
        ' After the copy error Panel1 is enabled again and no package file is left on the Desktop.
        Assert.That(Ctl(Of Panel)("Panel1").Enabled, [Is].True)
        Assert.That(Directory.GetFiles(Desktop), [Is].Empty)
    End Sub

    <Test>
    Public Sub IpccButtonRebuildsPackage()
        Dim bundle = MakeBundle("Again")
        Ctl(Of TextBox)("TextBox2").Text = bundle
        UseTextLogos()
        Create("2")
        ' The source folder is deleted, so the rebuild can only come from the package chosen with
        ' Button3.
        Directory.Delete(bundle, True)
        files.Enqueue(Path.Combine(Desktop, "Again_2.1.ipcc"))
        Click("Button3")
        Create("3")
        ' Building from the chosen package with version 3 gives Again_3.1.ipcc.
        AssertVersions(Built("Again_3.1.ipcc", "Again"), "3.1.0", "3.1")
    End Sub
End Class
