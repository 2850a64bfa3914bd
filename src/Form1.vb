' Builds modified carrier bundle packages by copying a chosen bundle folder into
' tmp/custom/Payload, replacing its logo images with picked files or with text drawn by
' drawStringAsImage, raising the version strings in version.plist and Info.plist, and zipping both
' the edited copy and an untouched copy as two .ipcc files on the Desktop. Tick and unTick each
' run that whole pipeline; Button9 picks one of them by CheckBox1, and they differ in the folder a
' combo-box bundle is read from. The itunespath and plutilpath fields are set on load and may be
' rewritten by check, and plutilpath must name an existing file before either pipeline touches any
' files. The remaining handlers fill the inputs the pipeline reads: TextBox2 for a browsed or
' unpacked bundle, blackPath and etchedPath for logo files, and the text, font and color of
' TextBox5 and TextBox6 for text logos.
Imports System.IO
Imports Ionic.Zip

Public Class Form1
    ''' <summary>
    ''' Path of the executable that is launched with "/setPrefInt carrier-testing 1"; Form1_Load
    ''' sets it under ProgramFiles, check replaces it with the " (x86)" variant and sets it to ""
    ''' when that file is missing too.
    ''' </summary>
    Public itunespath As String
    ''' <summary>
    ''' Path of plutil.exe, which Tick and unTick run through cmd.exe to turn Info.plist into XML
    ''' and back; when it is empty or names a missing file, both methods stop with a message before
    ''' any folder is touched.
    ''' </summary>
    Public plutilpath As String
    ''' <summary>
    ''' Full paths of the logo files picked with Button4 and Button5; in file mode each FSO-named
    ''' image in the bundle is replaced by a copy of blackPath and each TS-named one by a copy of
    ''' etchedPath.
    ''' </summary>
    Public blackPath, etchedPath As String

    ''' <summary>
    ''' At start the options group is hidden and both tool paths are pointed under the ProgramFiles
    ''' folder; nothing is checked for existence here, which is left to Button1 and the pipelines.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GroupBox1.Visible = False
        RadioButton1.Enabled = True
        ' The literal carries its own leading backslash, so the result is the ProgramFiles folder
        ' followed directly by the subpath, with no Path.Combine.
        itunespath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles) + "\iTunes\iTunes.exe"
        'Define PlutilPath
        plutilpath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles) + "\Common Files\Apple\Apple Application Support\plutil.exe"
    End Sub

    ''' <summary>
    ''' Fallback lookup used by Button1 when the executable is missing under ProgramFiles: both
    ''' paths are switched to the ProgramFiles folder name with " (x86)" appended, e.g. "C:\Program
    ''' Files" becomes "C:\Program Files (x86)". Each path that still does not exist is reported and
    ''' set to "", so any later File.Exists on it is False; a found executable is launched at once
    ''' with the carrier-testing preference.
    ''' </summary>
    Sub check()
        'Define ItunesPath (x86)
        itunespath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles) + " (x86)\iTunes\iTunes.exe"
        'Define PlutilPath (x86)
        ' This is for x86 Machines.
        plutilpath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ProgramFiles) + " (x86)\Common Files\Apple\Apple Application Support\plutil.exe"

        ' Continue Check for itunes.exe
        If Not File.Exists(itunespath) Then
            MessageBox.Show("Could not find iTunes.exe. Please provide the file manually in ""Advanced"".")
            itunespath = ""
        Else
            Process.Start(itunespath, "/setPrefInt carrier-testing 1")
        End If

        ' Continue Check for plutil.exe
        If Not File.Exists(plutilpath) Then
            MessageBox.Show("Could not find plutil.exe. Please provide the file manually in ""Advanced"".")
            plutilpath = ""
        End If
    End Sub
    ''' <summary>
    ''' Recursively copies every file and subfolder of Src into Dest, creating Dest when needed and
    ''' overwriting files of the same name. It returns False only when Dest already exists, bQuiet
    ''' is False and the user picks Cancel, which is the default button of the prompt; otherwise it
    ''' returns True. A missing Src throws DirectoryNotFoundException before anything is created.
    ''' </summary>
    Public Function CopyDirectory(ByVal Src As String, ByVal Dest As String, Optional ByVal bQuiet As Boolean = False) As Boolean

        If (IO.Directory.Exists(Src) = False) Then
            Throw New IO.DirectoryNotFoundException("The directory " & Src & " does not exists")
        End If

        ' AndAlso short-circuits, so the prompt appears only when Dest exists and bQuiet is False;
        ' nested calls pass True, so at most one prompt is shown per top-level copy.
        If IO.Directory.Exists(Dest) AndAlso Not bQuiet AndAlso MessageBox.Show("directory " & Dest & " already exists." & vbNewLine & "If you continue, any files with the same name will be overwritten", "Continue?", MessageBoxButtons.OKCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Cancel Then
            Return False
        End If

        ' A trailing separator lets names be appended by plain concatenation; e.g.
        ' ".../Payload/A.bundle" becomes ".../Payload/A.bundle\" and its Info.plist is then copied
        ' to ".../A.bundle\Info.plist". An empty Dest makes Substring throw.
        If Dest.Substring(Dest.Length - 1, 1) <> IO.Path.DirectorySeparatorChar Then
            Dest = Dest & IO.Path.DirectorySeparatorChar
        End If

        If (IO.Directory.Exists(Dest) = False) Then
            IO.Directory.CreateDirectory(Dest)
        End If

        ' GetFileSystemEntries returns files and folders together, so each entry is told apart
        ' with Directory.Exists before it is copied or recursed into.
        Dim fileandDirectoryEntries As String() = IO.Directory.GetFileSystemEntries(Src)
        For Each entry As String In fileandDirectoryEntries
            If IO.Directory.Exists(entry) Then
                CopyDirectory(entry, Dest & IO.Path.GetFileName(entry), True)
            Else
                ' The third argument True lets File.Copy overwrite an existing file of the same
                ' name instead of throwing.
                IO.File.Copy(entry, Dest & IO.Path.GetFileName(entry), True)
            End If
        Next

        Return True
    End Function
    ''' <summary>
    ''' Switches the form to its editing layout with file-logo mode selected, then makes sure the
    ''' executable has been found: when it is missing under ProgramFiles, check tries the x86 folder
    ''' and reports failures, otherwise it is launched with the carrier-testing preference.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        GroupBox1.Visible = True
        RadioButton1.Checked = True
        Panel1.Visible = True
        Button1.Visible = False
        Me.Size = New Size(500, 570)
        If Not File.Exists(itunespath) Then
            check()
        Else
            Process.Start(itunespath, "/setPrefInt carrier-testing 1")
        End If
    End Sub

    Private Sub Button2_Click_1(sender As Object, e As EventArgs)
        FolderBrowserDialog1.ShowDialog()
        If FolderBrowserDialog1.SelectedPath.Contains(".bundle") Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs)
        Dim carrierBundles = Directory.GetDirectories(Application.StartupPath + "/" + ComboBox1.Text + " Carrier Bundles")
        For Each carrierBundle In carrierBundles
            ComboBox2.Items.Add(Path.GetFileNameWithoutExtension(carrierBundle))
        Next
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs)
        GroupBox2.Enabled = True
        GroupBox3.Enabled = False
        RadioButton2.Enabled = True
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs)
        GroupBox3.Enabled = True
        GroupBox2.Enabled = False
        RadioButton1.Enabled = True
        MsgBox("Be Careful, This is very Buggy")
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs)
        OpenFileDialog3.ShowDialog()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs)
        OpenFileDialog2.InitialDirectory = Application.StartupPath + "\ZeppelinLogos"
        OpenFileDialog2.ShowDialog()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs)
        OpenFileDialog1.InitialDirectory = Application.StartupPath + "\ZeppelinLogos"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs)

        FontDialog1.Font = TextBox5.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            TextBox5.Font = FontDialog1.Font
            PictureBox3.Image = drawStringAsImage(TextBox5)

        End If
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs)
        FontDialog1.Font = TextBox3.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            TextBox3.Font = FontDialog1.Font
            PictureBox1.Image = drawStringAsImage(TextBox3)
        End If
    End Sub
    Private Sub Button9_Click(sender As Object, e As EventArgs)

        If CheckBox1.Checked = False Then
            unTick()

        Else
            Tick()
        End If
    End Sub

    ''' <summary>
    ''' Runs the full build when CheckBox1 is checked. Validation comes first (numeric version, a
    ''' bundle chosen, logos or texts present, plutil found); any failure leaves done False and the
    ''' block after the main If turns the failed flag into a message. On success the bundle copy in
    ''' tmp/custom/Payload is edited, "&lt;bundle&gt;_&lt;version&gt;.ipcc" and
    ''' "&lt;bundle&gt;_original.ipcc" are written to the Desktop, and Panel1 and GroupBox1 are
    ''' unlocked once both exist.
    ''' </summary>
    Private Sub Tick()
        Dim lineCount As Integer
        Dim version As Decimal = Nothing
        Dim cmdProcess As Process = Nothing
        Dim cmdInput As StreamWriter
        Dim bundleVersionLine As String = Nothing
        Dim shortVersionLine As String = Nothing
        Dim sourceBundle As String = Nothing
        Dim info() As String = Nothing
        Dim payloadBundle As String = Nothing
        Dim versionLines() As String
        Dim shortVersionIndex As Integer = 0
        Dim bundleVersionIndex As Integer = 0
        Dim done As Boolean = False
        Dim logoTextEmpty As Boolean = False
        Dim imgEmpty As Boolean = False
        Dim carrierBundleEmpty As Boolean = False
        ' The text must be numeric because it is later read with Decimal.Parse and raised by 0.1
        ' to form the new version.
        If IsNumeric(TextBox1.Text) = False Then
            MessageBox.Show("Invaild Carrier Bundle Version.")
            Exit Sub
        End If
        ' carrierBundleEmpty becomes True only when a combo box is blank and TextBox2 is blank as
        ' well; e.g. ComboBox2 "" with a browsed folder in TextBox2 still counts as a chosen
        ' bundle.
        If ComboBox1.Text = "" Or ComboBox2.Text = "" Then
            carrierBundleEmpty = (TextBox2.Text = "")
        End If
        If Not carrierBundleEmpty Then
            If RadioButton1.Checked Then
                ' This is checked only in "Logo From File" mode, and it needs both previews.
                imgEmpty = (PictureBox3.Image Is Nothing) Or (PictureBox4.Image Is Nothing)
            End If
            If Not imgEmpty Then
                ' In text mode both TextBox5, drawn into the FSO images, and TextBox6, drawn into
                ' the TS images, must hold text.
                If RadioButton2.Checked Then
                    logoTextEmpty = (TextBox5.Text = "") Or (TextBox6.Text = "")
                End If
                If Not logoTextEmpty Then
                    If Not File.Exists(plutilpath) Then
                        MessageBox.Show("Could not find plutil.exe. Please provide the file manually in ""Advanced"".")
                        Exit Sub
                    End If
                    ' The inputs are locked while the build runs; each failure path below turns
                    ' them back on.
                    Panel1.Enabled = False
                    GroupBox1.Enabled = False

                    ' Payload is removed and recreated empty so files from an earlier build are
                    ' not packaged again, and so CopyDirectory below normally finds no existing
                    ' target and shows no prompt.
                    If Directory.Exists(Application.StartupPath + "\tmp\custom\Payload") Then
                        Directory.Delete(Application.StartupPath + "\tmp\custom\Payload", True)
                    End If
                    Directory.CreateDirectory(Application.StartupPath + "\tmp\custom\Payload")

                    sourceBundle = ""
                    payloadBundle = ""
                    ' A browsed or unpacked bundle in TextBox2 takes priority over the combo
                    ' boxes, and its own folder name is kept as the name inside Payload.
                    If Not TextBox2.Text = "" Then
                        sourceBundle = TextBox2.Text
                        payloadBundle = Application.StartupPath + "/tmp/custom/Payload/" + Path.GetFileName(TextBox2.Text)
                    Else
                        ' iOS6.1 Paths and .bundles
                        sourceBundle = Application.StartupPath + "\" + "iOS6\" + ComboBox1.Text + " Carrier Bundles\" + ComboBox2.Text + ".bundle"
                        ' E.g. ComboBox1 "X" and ComboBox2 "Y" give sourceBundle
                        ' StartupPath\iOS6\X Carrier Bundles\Y.bundle and payloadBundle
                        ' StartupPath/tmp/custom/Payload/Y.bundle; ".bundle" is added back because
                        ' ComboBox2 lists names without it.
                        payloadBundle = Application.StartupPath + "/tmp/custom/Payload/" + ComboBox2.Text + ".bundle"
                    End If
                    ' Nothing is copied when the source folder is missing, and CopyDirectory is False
                    ' when the user cancels the overwrite prompt. Either way the controls are turned
                    ' back on below.
                    If Directory.Exists(sourceBundle) AndAlso CopyDirectory(sourceBundle, payloadBundle, False) Then
                        ' Caught plutil step
                        cmdProcess = New Process
                        ' cmd.exe reads the plutil command from redirected standard input, and the
                        ' trailing "exit" makes the shell end, so WaitForExit returns after the
                        ' conversion has finished.
                        cmdProcess.StartInfo.FileName = "cmd.exe"
                        cmdProcess.StartInfo.RedirectStandardInput = True
                        cmdProcess.StartInfo.UseShellExecute = False
                        cmdProcess.StartInfo.CreateNoWindow = True
                        cmdProcess.StartInfo.RedirectStandardOutput = True
                        cmdProcess.Start()
                        cmdInput = cmdProcess.StandardInput
                        ' Info.plist is turned into XML so its keys and values can be found and
                        ' replaced as text lines below; after the edit it is converted back to
                        ' binary1.
                        cmdInput.WriteLine("""" + plutilpath + """ -convert xml1 """ + payloadBundle + "\Info.plist""" & vbCrLf & "exit" & vbCrLf)
                        cmdProcess.WaitForExit()
                        Dim fsoNames As ArrayList = New ArrayList()
                        Dim tsNames As ArrayList = New ArrayList()

                        ' Only the top level of the bundle is scanned. A name containing "FSO"
                        ' goes to fsoNames, otherwise one containing "TS" goes to tsNames, both
                        ' matched case-sensitively; the last extension is dropped so ".png" can be
                        ' appended when writing.
                        For Each fileItem As IO.FileInfo In New DirectoryInfo(payloadBundle).GetFiles()
                            If fileItem.Name.Contains("FSO") Then
                                fsoNames.Add(Path.GetFileNameWithoutExtension(fileItem.Name))
                            ElseIf fileItem.Name.Contains("TS") Then
                                tsNames.Add(Path.GetFileNameWithoutExtension(fileItem.Name))
                            End If
                        Next
                        ' When no name in the list already contains "@2x", a "@2x" twin is added
                        ' for each name so both image sizes are written; e.g. ["aFSO"] becomes
                        ' ["aFSO", "aFSO@2x"]. The TS list gets the same treatment below.
                        Dim has2x As Boolean = False
                        For Each logoName As String In fsoNames
                            If logoName.Contains("@2x") Then
                                has2x = True
                            End If
                        Next
                        If has2x = False Then
                            ' The loop walks a Clone because adding to an ArrayList while it is
                            ' being enumerated throws InvalidOperationException.
                            For Each logoName As String In fsoNames.Clone

                                fsoNames.Add(logoName + "@2x")

                            Next
                        End If
                        has2x = False
                        For Each logoName As String In tsNames
                            If logoName.Contains("@2x") Then
                                has2x = True
                            End If
                        Next
                        If has2x = False Then
                            For Each logoName As String In tsNames.Clone

                                tsNames.Add(logoName + "@2x")

                            Next
                        End If
                        ' Each target png is deleted first because File.Copy without an overwrite
                        ' flag throws when the file exists; File.Delete does nothing for a missing
                        ' file, which covers the added "@2x" names that have no file yet.
                        If RadioButton1.Checked = True Then
                            For Each item As String In fsoNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                File.Copy(blackPath, payloadBundle + "/" + item + ".png")
                            Next
                            For Each item As String In tsNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                File.Copy(etchedPath, payloadBundle + "/" + item + ".png")
                            Next
                        Else
                            ' In text mode the images are drawn from TextBox5 for FSO names and
                            ' from TextBox6 for TS names, each sized like its text box on screen.
                            For Each item As String In fsoNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                ' A fresh bitmap is rendered for each file from the text box's
                                ' current text, color and font, and released once saved.
                                Using logo As Bitmap = drawStringAsImage(TextBox5)
                                    logo.Save(payloadBundle + "/" + item + ".png", System.Drawing.Imaging.ImageFormat.Png)
                                End Using
                            Next
                            For Each item As String In tsNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                Using logo As Bitmap = drawStringAsImage(TextBox6)
                                    logo.Save(payloadBundle + "/" + item + ".png", System.Drawing.Imaging.ImageFormat.Png)
                                End Using
                            Next
                        End If
                        ' iOS6.1 End

                        ' Checks and replaces version.plist
                        ' /* REQUIRED
                        ' Changing the Version.plist is completely required.
                        ' otherwize, the phone won't register a change of the carrier.
                        ' */
                        versionLines = File.ReadAllLines(payloadBundle + "/version.plist")
                        lineCount = 0
                        For Each line As String In versionLines

                            If line.Contains("CFBundleShortVersionString") Then
                                shortVersionIndex = lineCount + 1
                            ElseIf line.Contains("CFBundleVersion") Then
                                bundleVersionIndex = lineCount + 1
                            End If
                            lineCount += 1
                        Next

                        ' The version is raised by one tenth on each build; Decimal plus the
                        ' Double literal 0.1 is converted back to Decimal by the assignment.
                        version = Decimal.Parse(TextBox1.Text)
                        version += 0.1
                        bundleVersionLine = vbTab + "<string>" + version.ToString(Globalization.CultureInfo.InvariantCulture) + "</string>"
                        shortVersionLine = vbTab + "<string>" + version.ToString(Globalization.CultureInfo.InvariantCulture) + ".0</string>"
                        ' The plists always take a dot as the decimal separator, whatever the
                        ' locale. The short version string gets the ".0" form, e.g.
                        ' "<string>2.1.0</string>". CFBundleVersion gets the plain form,
                        ' "<string>2.1</string>". Both lines are rewritten with a single leading
                        ' tab.
                        versionLines(shortVersionIndex) = shortVersionLine
                        ' Whole lines are replaced, so the old value's indentation and anything
                        ' else on that line are dropped.
                        versionLines(bundleVersionIndex) = bundleVersionLine
                        IO.File.WriteAllLines(payloadBundle + "/version.plist", versionLines)
                        ' End versiob Replacement.

                        ' Checks if Original Info.plist Version didn't changed. so you don't need to manually change it.
                        info = File.ReadAllLines(payloadBundle + "\Info.plist")
                        ' The same key search runs again over the XML Info.plist, with the indexes
                        ' reset first so matches from version.plist do not carry over.
                        shortVersionIndex = 0
                        bundleVersionIndex = 0
                        lineCount = 0
                        For Each line As String In info
                            If line.Contains("CFBundleShortVersionString") Then
                                shortVersionIndex = lineCount + 1
                            ElseIf line.Contains("CFBundleVersion") Then
                                bundleVersionIndex = lineCount + 1
                            End If
                            lineCount += 1
                        Next
                        ' done requires both indexes to be no larger than the line count, and it
                        ' is the only flag that lets the write-and-package branch below run.
                        done = (shortVersionIndex <= lineCount) And (bundleVersionIndex <= lineCount)
                        ' On this failure the whole tmp folder is removed, including tmp/ipcc from
                        ' an unpacked package and tmp/original from an earlier build.
                        If done = False Then
                            Panel1.Enabled = True
                            GroupBox1.Enabled = True
                            If Directory.Exists(Application.StartupPath + "/tmp") Then
                                Directory.Delete(Application.StartupPath + "/tmp", True)
                            End If
                            MessageBox.Show("Could not change Info.plist Version, check plutil.exe")
                        End If
                        ' End of Erorr checking
                    Else
                        ' Reached when the source folder does not exist or the overwrite prompt
                        ' was cancelled.
                        Panel1.Enabled = True
                        GroupBox1.Enabled = True
                        MessageBox.Show("Error copying directory")
                        ' "Done" will only mark as a success when it has gone through. otherwize turns False.
                    End If
                End If
            End If

        End If

        ' Failed validations are reported here in the order texts, logos, bundle; when none of
        ' those flags is set the error was already shown above and the method just exits.
        If done = False Then
            If logoTextEmpty = False Then
                If imgEmpty = False Then
                    If carrierBundleEmpty = True Then
                        carrierBundleEmpty = False
                        MessageBox.Show("Please choose carrier bundle to modify.")
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else
                    imgEmpty = False
                    MessageBox.Show("Please choose carrier logos.")
                    Exit Sub
                End If
            Else
                logoTextEmpty = False
                MessageBox.Show("Please type carrier logo texts.")
                Exit Sub
            End If
        Else
            ' The version lines built from version.plist are reused at the indexes found in
            ' Info.plist, so both files carry the same version.
            done = False
            ' Replace .plist Versioning
            info(shortVersionIndex) = shortVersionLine
            info(bundleVersionIndex) = bundleVersionLine
            IO.File.WriteAllLines(payloadBundle + "\Info.plist", info)
            ' Convert Info.plist back into original format required
            ' Replacement of version done.
            lineCount = 0
            ' The same Process object and StartInfo are started a second time, now to convert
            ' Info.plist back to binary1, and the process is disposed after this run.
            cmdProcess.Start()
            cmdInput = cmdProcess.StandardInput
            cmdInput.WriteLine("""" + plutilpath + """ -convert binary1 """ + payloadBundle + "\Info.plist""" & vbCrLf & "exit" & vbCrLf)
            cmdProcess.WaitForExit()
            cmdProcess.Dispose()
            ' Older outputs with the same names are deleted before saving. The version in the file
            ' name uses the current culture's ToString, e.g. "Y_2.1.ipcc" where the decimal
            ' separator is a dot.
            If IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc") Then
                IO.File.Delete(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc")
            End If
            If IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc") Then
                IO.File.Delete(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc")
            End If

            ' AddDirectory puts the contents of tmp/custom at the archive root, so the package
            ' holds Payload/<bundle> at its top level.
            Using zip1 As ZipFile = New ZipFile
                zip1.AddDirectory(Application.StartupPath + "/tmp/custom")
                zip1.Save(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc")
                MsgBox("File Saved, File has been saved to your Desktop")
            End Using
            ' An untouched copy of the source bundle is zipped as "<bundle name>_original.ipcc"
            ' with the same Payload layout. tmp/original is emptied first, so no bundle from an
            ' earlier run goes into it.
            If Directory.Exists(Application.StartupPath + "/tmp/original") Then
                Directory.Delete(Application.StartupPath + "/tmp/original", True)
            End If
            ' Its failure only unlocks the controls and shows the copy error; the edited package
            ' already saved to the Desktop is kept.
            If CopyDirectory(sourceBundle, Application.StartupPath + "/tmp/original/Payload/" + Path.GetFileName(payloadBundle), False) Then
                Using zip1 As ZipFile = New ZipFile
                    zip1.AddDirectory(Application.StartupPath + "/tmp/original")
                    zip1.Save(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc")
                End Using
                ' The controls are unlocked only when both packages exist on the Desktop; if
                ' either is missing they stay disabled.
                If (IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc") And IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc")) Then
                    Panel1.Enabled = True
                    GroupBox1.Enabled = True
                End If
            Else
                Panel1.Enabled = True
                GroupBox1.Enabled = True
                MessageBox.Show("Error copying directory")
            End If
        End If
    End Sub

    Private Sub PictureBox_Click(sender As Object, e As EventArgs)
        ColorDialog1.AllowFullOpen = True
        ColorDialog1.ShowHelp = True
        ColorDialog1.Color = TextBox6.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            TextBox6.ForeColor = ColorDialog1.Color
            PictureBox1.BackColor = ColorDialog1.Color
        End If
    End Sub

    Private Sub PictureBox2_Click(sender As Object, e As EventArgs)
        ColorDialog2.AllowFullOpen = True
        ColorDialog2.ShowHelp = True
        ColorDialog2.Color = TextBox6.ForeColor
        If ColorDialog2.ShowDialog() = DialogResult.OK Then
            TextBox6.ForeColor = ColorDialog2.Color
            PictureBox2.BackColor = ColorDialog2.Color
        End If
    End Sub

    ''' <summary>
    ''' File mode enables only GroupBox2 and text mode only GroupBox3; Tick and unTick read
    ''' RadioButton1 and RadioButton2 to choose what they validate and which images they write.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged_1(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        GroupBox2.Enabled = True
        GroupBox3.Enabled = False
        RadioButton2.Enabled = True
    End Sub

    Private Sub RadioButton2_CheckedChanged_1(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        GroupBox3.Enabled = True
        GroupBox2.Enabled = False
        RadioButton1.Enabled = True
        MsgBox("Be Careful, This is very Buggy")
    End Sub

    ''' <summary>
    ''' Refills ComboBox2 with the folder names under StartupPath/&lt;ComboBox1 text&gt; Carrier
    ''' Bundles, clearing it first so entries do not pile up across selections;
    ''' GetFileNameWithoutExtension drops ".bundle", which the pipelines add back. A missing folder
    ''' throws DirectoryNotFoundException.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged_1(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim carrierBundles = Directory.GetDirectories(Application.StartupPath + "/" + ComboBox1.Text + " Carrier Bundles")
        ComboBox2.Items.Clear()
        For Each carrierBundle In carrierBundles
            ComboBox2.Items.Add(Path.GetFileNameWithoutExtension(carrierBundle))
        Next
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        FolderBrowserDialog1.ShowDialog()
        ' Only a path containing ".bundle" is taken into TextBox2; the dialog result is not
        ' checked, so any other selection leaves TextBox2 as it was.
        If FolderBrowserDialog1.SelectedPath.Contains(".bundle") Then
            TextBox2.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Loads an .ipcc, which is read as a zip archive, and makes its bundle the one to modify.
    ''' </summary>
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        If OpenFileDialog3.ShowDialog() = DialogResult.OK Then
            ' The package is unpacked into tmp/ipcc, which Create .IPCC neither clears nor fills, and
            ' its bundle is then used like a browsed one.
            If Directory.Exists(Application.StartupPath + "/tmp/ipcc") Then Directory.Delete(Application.StartupPath + "/tmp/ipcc", True)
            Using zip1 As ZipFile = ZipFile.Read(OpenFileDialog3.FileName)
                zip1.ExtractAll(Application.StartupPath + "/tmp/ipcc")
            End Using
            ' The first folder under Payload becomes the bundle; an archive without a Payload
            ' folder, or with no folder inside it, makes this line throw.
            TextBox2.Text = Directory.GetDirectories(Application.StartupPath + "/tmp/ipcc/Payload")(0)
        End If
    End Sub

    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        ' The folder is joined with the platform's separator, because the dialog's FileName starts
        ' with it and Image.FromFile hands that path to native GDI+.
        OpenFileDialog2.InitialDirectory = Path.Combine(Application.StartupPath, "ZeppelinLogos")
        If OpenFileDialog2.ShowDialog() = DialogResult.OK Then
            ' The path is kept for the copy step in file mode, while the preview image is what
            ' Tick and unTick check before building.
            blackPath = OpenFileDialog2.FileName
            PictureBox3.Image = Image.FromFile(blackPath)
        End If
    End Sub

    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click
        OpenFileDialog1.InitialDirectory = Path.Combine(Application.StartupPath, "ZeppelinLogos")
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            etchedPath = OpenFileDialog1.FileName
            PictureBox4.Image = Image.FromFile(etchedPath)
        End If
    End Sub

    ''' <summary>
    ''' After a font change the FSO logo text is re-rendered into PictureBox3 as a preview.
    ''' </summary>
    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        FontDialog1.Font = TextBox5.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            TextBox5.Font = FontDialog1.Font
            PictureBox3.Image = drawStringAsImage(TextBox5)

        End If
    End Sub

    ''' <summary>
    ''' After a font change, the etched text is re-rendered into PictureBox4.
    ''' </summary>
    Private Sub Button7_Click_1(sender As Object, e As EventArgs) Handles Button7.Click
        FontDialog1.Font = TextBox6.Font
        If FontDialog1.ShowDialog() = DialogResult.OK Then
            TextBox6.Font = FontDialog1.Font
            PictureBox4.Image = drawStringAsImage(TextBox6)
        End If
    End Sub
    ''' <summary>
    ''' Draws a text box's text, font and fore color onto a transparent bitmap the size of the
    ''' control, starting at its top-left corner; text beyond the box is cut off at the bitmap edge.
    ''' The caller owns the returned bitmap: the pipelines dispose it after saving, while the font
    ''' buttons keep it as a preview image.
    ''' </summary>
    Function drawStringAsImage(ByVal textBox As TextBox) As System.Drawing.Bitmap
        Dim bm As Drawing.Bitmap
        Dim g As Drawing.Graphics
        Dim font As Drawing.Font
        Dim textBrush As Drawing.SolidBrush
        Dim backgroundBrush As Drawing.SolidBrush
        ' Create an empty Bitmap image
        ' The width and height come from the control's size, not the text, so the image matches
        ' the box on screen.
        bm = New Drawing.Bitmap(textBox.Size.Width, textBox.Size.Height)

        ' Get the Graphics object for the Bitmap, to draw our string
        g = Drawing.Graphics.FromImage(bm)

        ' Let's create a font. This is part of the text embedding in the Bitmap.
        font = New Drawing.Font(textBox.Font.Name, textBox.Font.Size, textBox.Font.Style)

        ' Need some colors, obviously for the text and background.
        textBrush = New Drawing.SolidBrush(textBox.ForeColor)
        ' An ARGB of all zero is fully transparent, so only the text pixels are visible in the
        ' saved png.
        backgroundBrush = New Drawing.SolidBrush(Drawing.Color.FromArgb(0, 0, 0, 0))

        ' Draw the transparent background
        g.FillRectangle(backgroundBrush, 0, 0, textBox.Size.Width, textBox.Size.Height)

        ' Draw this into the buffer surface first, in this case the Bitmap image.
        ' The text is drawn from the top-left corner with no padding.
        g.DrawString(textBox.Text, font, textBrush, Drawing.PointF.Empty)

        ' Only the bitmap is handed on; the drawing objects are released here.
        g.Dispose()
        font.Dispose()
        textBrush.Dispose()
        backgroundBrush.Dispose()
        ' The bitmap is returned undisposed; disposing it here would leave the caller with an
        ' unusable image.
        Return bm
    End Function

    ''' <summary>
    ''' Runs the same build as Tick when CheckBox1 is unchecked. A combo-box bundle is read from
    ''' StartupPath\&lt;ComboBox1&gt; Carrier Bundles\&lt;ComboBox2&gt;.bundle, the same folder
    ''' ComboBox1's handler lists; the validation, editing and packaging steps follow the same order
    ''' as in Tick.
    ''' </summary>
    Private Sub unTick()
        Dim lineCount As Integer
        Dim version As Decimal = Nothing
        Dim cmdProcess As Process = Nothing
        Dim cmdInput As StreamWriter
        Dim bundleVersionLine As String = Nothing
        Dim shortVersionLine As String = Nothing
        Dim sourceBundle As String = Nothing
        Dim info() As String = Nothing
        Dim payloadBundle As String = Nothing
        Dim versionLines() As String
        ' Nothing for an Integer is 0, which is also the value the key searches below leave for a
        ' missing key.
        Dim shortVersionIndex As Integer = Nothing
        Dim bundleVersionIndex As Integer = Nothing
        Dim done As Boolean = False
        Dim logoTextEmpty As Boolean = False
        Dim imgEmpty As Boolean = False
        Dim carrierBundleEmpty As Boolean = False
        If IsNumeric(TextBox1.Text) = False Then
            MessageBox.Show("Invaild Carrier Bundle Version.")
            Exit Sub
        End If
        ' E.g. ComboBox1 "X" with ComboBox2 blank and TextBox2 blank sets carrierBundleEmpty,
        ' which skips all work and ends in the bundle message.
        If ComboBox1.Text = "" Or ComboBox2.Text = "" Then
            carrierBundleEmpty = (TextBox2.Text = "")
        End If
        If Not carrierBundleEmpty Then
            If RadioButton1.Checked Then
                imgEmpty = (PictureBox3.Image Is Nothing) Or (PictureBox4.Image Is Nothing)
            End If
            If Not imgEmpty Then
                If RadioButton2.Checked Then
                    logoTextEmpty = (TextBox5.Text = "") Or (TextBox6.Text = "")
                End If
                If Not logoTextEmpty Then
                    If Not File.Exists(plutilpath) Then
                        MessageBox.Show("Could not find plutil.exe. Please provide the file manually in ""Advanced"".")
                        Exit Sub
                    End If
                    Panel1.Enabled = False
                    GroupBox1.Enabled = False
                    If Directory.Exists(Application.StartupPath + "\tmp\custom\Payload") Then
                        Directory.Delete(Application.StartupPath + "\tmp\custom\Payload", True)
                    End If
                    Directory.CreateDirectory(Application.StartupPath + "\tmp\custom\Payload")
                    sourceBundle = ""
                    payloadBundle = ""
                    If Not TextBox2.Text = "" Then
                        sourceBundle = TextBox2.Text
                        payloadBundle = Application.StartupPath + "/tmp/custom/Payload/" + Path.GetFileName(TextBox2.Text)
                    Else
                        ' E.g. ComboBox1 "X" and ComboBox2 "Y" give StartupPath\X Carrier
                        ' Bundles\Y.bundle as the source and Payload/Y.bundle as the copy.
                        sourceBundle = Application.StartupPath + "\" + ComboBox1.Text + " Carrier Bundles\" + ComboBox2.Text + ".bundle"
                        payloadBundle = Application.StartupPath + "/tmp/custom/Payload/" + ComboBox2.Text + ".bundle"
                    End If
                    If Directory.Exists(sourceBundle) AndAlso CopyDirectory(sourceBundle, payloadBundle, False) Then
                        ' Caught plutil step
                        cmdProcess = New Process
                        cmdProcess.StartInfo.FileName = "cmd.exe"
                        cmdProcess.StartInfo.RedirectStandardInput = True
                        cmdProcess.StartInfo.UseShellExecute = False
                        cmdProcess.StartInfo.CreateNoWindow = True
                        cmdProcess.StartInfo.RedirectStandardOutput = True
                        cmdProcess.Start()
                        cmdInput = cmdProcess.StandardInput
                        ' The quotes around both paths keep folders with spaces, such as "...
                        ' Carrier Bundles", intact as single arguments to plutil.
                        cmdInput.WriteLine("""" + plutilpath + """ -convert xml1 """ + payloadBundle + "\Info.plist""" & vbCrLf & "exit" & vbCrLf)
                        cmdProcess.WaitForExit()
                        Dim fsoNames As ArrayList = New ArrayList()
                        Dim tsNames As ArrayList = New ArrayList()
                        For Each fileItem As IO.FileInfo In New DirectoryInfo(payloadBundle).GetFiles()
                            If fileItem.Name.Contains("FSO") Then
                                fsoNames.Add(Path.GetFileNameWithoutExtension(fileItem.Name))
                            ElseIf fileItem.Name.Contains("TS") Then
                                tsNames.Add(Path.GetFileNameWithoutExtension(fileItem.Name))
                            End If
                        Next
                        Dim has2x As Boolean = False
                        For Each logoName As String In fsoNames
                            If logoName.Contains("@2x") Then
                                has2x = True
                            End If
                        Next
                        If has2x = False Then
                            ' Enumerating a Clone avoids the InvalidOperationException an
                            ' ArrayList throws when it changes during For Each.
                            For Each logoName As String In fsoNames.Clone

                                fsoNames.Add(logoName + "@2x")

                            Next
                        End If
                        has2x = False
                        For Each logoName As String In tsNames
                            If logoName.Contains("@2x") Then
                                has2x = True
                            End If
                        Next
                        If has2x = False Then
                            For Each logoName As String In tsNames.Clone

                                tsNames.Add(logoName + "@2x")

                            Next
                        End If
                        If RadioButton1.Checked = True Then
                            For Each item As String In fsoNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                ' blackPath is copied over every FSO name, including the added
                                ' "@2x" ones, so both sizes get the same file.
                                File.Copy(blackPath, payloadBundle + "/" + item + ".png")
                            Next
                            For Each item As String In tsNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                File.Copy(etchedPath, payloadBundle + "/" + item + ".png")
                            Next
                        Else
                            For Each item As String In fsoNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                Using logo As Bitmap = drawStringAsImage(TextBox5)
                                    logo.Save(payloadBundle + "/" + item + ".png", System.Drawing.Imaging.ImageFormat.Png)
                                End Using
                            Next
                            For Each item As String In tsNames
                                File.Delete(payloadBundle + "/" + item + ".png")
                                Using logo As Bitmap = drawStringAsImage(TextBox6)
                                    logo.Save(payloadBundle + "/" + item + ".png", System.Drawing.Imaging.ImageFormat.Png)
                                End Using
                            Next
                        End If
                        ' iOS6.1 End
                        ' Checks and replaces version.plist
                        versionLines = File.ReadAllLines(payloadBundle + "/version.plist")
                        lineCount = 0
                        For Each line As String In versionLines

                            If line.Contains("CFBundleShortVersionString") Then
                                shortVersionIndex = lineCount + 1
                            ElseIf line.Contains("CFBundleVersion") Then
                                bundleVersionIndex = lineCount + 1
                            End If
                            lineCount += 1
                        Next

                        ' E.g. TextBox1 "5" gives 5.1, written as "<string>5.1</string>" for
                        ' CFBundleVersion and "<string>5.1.0</string>" for
                        ' CFBundleShortVersionString.
                        version = Decimal.Parse(TextBox1.Text)
                        version += 0.1
                        bundleVersionLine = vbTab + "<string>" + version.ToString(Globalization.CultureInfo.InvariantCulture) + "</string>"
                        shortVersionLine = vbTab + "<string>" + version.ToString(Globalization.CultureInfo.InvariantCulture) + ".0</string>"
                        versionLines(shortVersionIndex) = shortVersionLine
                        versionLines(bundleVersionIndex) = bundleVersionLine
                        IO.File.WriteAllLines(payloadBundle + "/version.plist", versionLines)
                        ' End versiob Replacement.

                        ' Checks if Original Info.plist Version didn't changed. so you don't need to manually change it.
                        info = File.ReadAllLines(payloadBundle + "\Info.plist")
                        shortVersionIndex = 0
                        bundleVersionIndex = 0
                        lineCount = 0
                        For Each line As String In info
                            If line.Contains("CFBundleShortVersionString") Then
                                shortVersionIndex = lineCount + 1
                            ElseIf line.Contains("CFBundleVersion") Then
                                bundleVersionIndex = lineCount + 1
                            End If
                            lineCount += 1
                        Next
                        ' Only this flag, set True here, lets the Info.plist write and the
                        ' packaging below run.
                        done = (shortVersionIndex <= lineCount) And (bundleVersionIndex <= lineCount)
                        If done = False Then
                            Panel1.Enabled = True
                            GroupBox1.Enabled = True
                            If Directory.Exists(Application.StartupPath + "/tmp") Then
                                Directory.Delete(Application.StartupPath + "/tmp", True)
                            End If
                            MessageBox.Show("Could not change Info.plist Version, check plutil.exe")
                        End If
                        ' End of Erorr checking
                    Else
                        Panel1.Enabled = True
                        GroupBox1.Enabled = True
                        MessageBox.Show("Error copying directory")
                    End If
                End If
            End If

        End If

        If done = False Then
            If logoTextEmpty = False Then
                If imgEmpty = False Then
                    If carrierBundleEmpty = True Then
                        carrierBundleEmpty = False
                        MessageBox.Show("Please choose carrier bundle to modify.")
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                Else
                    imgEmpty = False
                    MessageBox.Show("Please choose carrier logos.")
                    Exit Sub
                End If
            Else
                logoTextEmpty = False
                MessageBox.Show("Please type carrier logo texts.")
                Exit Sub
            End If
        Else
            done = False
            ' Replace .plist Versioning
            info(shortVersionIndex) = shortVersionLine
            info(bundleVersionIndex) = bundleVersionLine
            IO.File.WriteAllLines(payloadBundle + "\Info.plist", info)
            ' Convert Info.plist back into original format required
            ' Replacement of version done.
            lineCount = 0
            ' The second start reuses the stored StartInfo, so the shell again reads its command
            ' from redirected input and ends on "exit".
            cmdProcess.Start()
            cmdInput = cmdProcess.StandardInput
            cmdInput.WriteLine("""" + plutilpath + """ -convert binary1 """ + payloadBundle + "\Info.plist""" & vbCrLf & "exit" & vbCrLf)
            cmdProcess.WaitForExit()
            cmdProcess.Dispose()
            If IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc") Then
                IO.File.Delete(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc")
            End If
            If IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc") Then
                IO.File.Delete(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc")
            End If
            ' The edited package is saved as "<bundle>_<version>.ipcc" on the Desktop before the
            ' original copy is made.
            Using zip1 As ZipFile = New ZipFile
                zip1.AddDirectory(Application.StartupPath + "/tmp/custom")
                zip1.Save(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc")
                MsgBox("File Saved, File has been saved to your Desktop")
            End Using
            ' The untouched source bundle is copied to an emptied tmp/original and zipped as the
            ' "_original" package.
            If Directory.Exists(Application.StartupPath + "/tmp/original") Then
                Directory.Delete(Application.StartupPath + "/tmp/original", True)
            End If
            ' The untouched source bundle is copied into Payload under the same folder name as the
            ' edited one, so both packages share one layout.
            If CopyDirectory(sourceBundle, Application.StartupPath + "/tmp/original/Payload/" + Path.GetFileName(payloadBundle), False) Then
                Using zip1 As ZipFile = New ZipFile
                    zip1.AddDirectory(Application.StartupPath + "/tmp/original")
                    zip1.Save(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc")
                End Using
                ' Both Desktop files must exist before Panel1 and GroupBox1 are enabled again.
                If (IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_" + version.ToString + ".ipcc") And IO.File.Exists(Environment.GetFolderPath(System.Environment.SpecialFolder.Desktop) + "/" + Path.GetFileNameWithoutExtension(payloadBundle) + "_original.ipcc")) Then
                    Panel1.Enabled = True
                    GroupBox1.Enabled = True
                End If
            Else
                Panel1.Enabled = True
                GroupBox1.Enabled = True
                MessageBox.Show("Error copying directory")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Button9 picks the pipeline by CheckBox1: checked runs Tick, unchecked runs unTick.
    ''' </summary>
    Private Sub Button9_Click_1(sender As Object, e As EventArgs) Handles Button9.Click
        If CheckBox1.Checked = False Then
            unTick()

        Else
            Tick()
        End If
    End Sub

    ''' <summary>
    ''' Shows the default instance of Form2 without waiting for it to close.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Form2.Show()
    End Sub

    ''' <summary>
    ''' Returns to the start layout by hiding Panel1 and showing Button1, Label1 and LinkLabel1; the
    ''' form size set by Button1 is kept.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Panel1.Visible = False
        Button1.Visible = True
        Label1.Visible = True
        LinkLabel1.Visible = True
    End Sub

    ''' <summary>
    ''' The chosen color becomes TextBox5's fore color, which drawStringAsImage uses for the FSO
    ''' text logo, and PictureBox shows it as a swatch.
    ''' </summary>
    Private Sub PictureBox_Click_1(sender As Object, e As EventArgs) Handles PictureBox.Click
        ColorDialog1.AllowFullOpen = True
        ColorDialog1.ShowHelp = True
        ColorDialog1.Color = TextBox5.ForeColor
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            TextBox5.ForeColor = ColorDialog1.Color
            PictureBox.BackColor = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' The chosen color becomes TextBox6's fore color, used for the TS text logo, and PictureBox2
    ''' shows it as a swatch.
    ''' </summary>
    Private Sub PictureBox2_Click_1(sender As Object, e As EventArgs) Handles PictureBox2.Click
        ColorDialog2.AllowFullOpen = True
        ColorDialog2.ShowHelp = True
        ColorDialog2.Color = TextBox6.ForeColor
        If ColorDialog2.ShowDialog() = DialogResult.OK Then
            TextBox6.ForeColor = ColorDialog2.Color
            PictureBox2.BackColor = ColorDialog2.Color
        End If
    End Sub

    Private Sub GroupBox4_Enter(sender As Object, e As EventArgs) Handles GroupBox4.Enter

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    ''' <summary>
    ''' The address is handed to Process.Start, which opens it with the system's default handler.
    ''' </summary>
    Private Sub LinkLabel1_Click(sender As Object, e As EventArgs) Handles LinkLabel1.Click
        Process.Start("https://twitter.com/SampleMaker")
    End Sub
End Class
