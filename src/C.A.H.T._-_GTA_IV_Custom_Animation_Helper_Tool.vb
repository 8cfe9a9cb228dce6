' A desktop form takes a user through three steps for one custom .onim animation file. First it
' renames the chosen file, optionally copying it beforehand into a backup folder beside it. Next
' it copies the renamed file into the first subfolder of an exported animation folder. Last it
' rebuilds that folder's .oad file so a new crAnimation line names the renamed file, then saves
' the edited text. Each step's button enables the next. Fields such as fileBackedUp, oadFileLoc
' and backupProgress carry state between the handlers until the final save offers to reset them,
' and a per-version registry value decides whether a changelog opens when the form first appears.
Imports Anchors = System.Windows.Forms.AnchorStyles

Public Class C_A_H_T

    ' The following string should be changed depending on your product
#Region "Links and URL"
    Const vidLink = "https://www.youtube.com/watch?v=FNxybM3g_70" 'Demo Video
    Const URL = "http://jalvidor.weebly.com/" 'Developer's Site
    ''' <summary>
    ''' Name of the folder created next to the loaded animation; each backup goes into its own
    ''' subfolder inside it, so earlier backups are not overwritten by the default naming.
    ''' </summary>
    Const backUpFolder = "_Animation Backup_"

    Dim FolderRandom As New Random(Now.Millisecond)
#End Region

#Region "Private Variables for Logistics and Handling"
    ''' <summary>
    ''' State shared across the step handlers and cleared by the reset in Button6_Click. tmpDir and
    ''' backupAnimFileName always begin with a backslash, so they are appended directly to sv (the
    ''' backup root) to form the backup path.
    ''' </summary>
    Private fileBackedUp As Boolean = False, exportedAnimDirPath As String = Nothing, madeLinCopy As Boolean = False, oadFileLoc As String = Nothing, tmpDir As String = Nothing, sv As String = Nothing, extended As Boolean = False, backupAnimFileName As String = Nothing
    Public Property exclam As MsgBoxStyle = MsgBoxStyle.Exclamation
    Dim prodVer As String = Application.ProductVersion.Remove(3, 4)
#End Region

#Region "Form Load and Browse for Animation"

    ''' <summary>
    ''' Picking the file that is already loaded keeps the rename box and the backup flag as they
    ''' are; any confirmed pick still clears the .oad editor, disables saving and remembers the
    ''' folder so Form1_Load can start the dialog there next launch.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.TextBox4.ReadOnly = True
            If OpenFileDialog1.FileName <> Me.TextBox1.Text Then
                Me.TextBox1.Text = OpenFileDialog1.FileName
                Me.TextBox2.Text = System.IO.Path.GetFileNameWithoutExtension(Me.TextBox1.Text)
                Me.TextBox2.Enabled = True
                Me.Button3.Enabled = True
                Me.fileBackedUp = False
                Me.CheckBox1.Enabled = True
            End If
            Me.TextBox4.Text = ""
            Me.Button6.Enabled = False
            My.Settings.IniDir = IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
        End If
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "GTA IV C.A.H.T. " & prodVer & " - SolviTor - jalvidor.weebly.com"
        Label10.Text = "v" & prodVer
        WebBrowser1.Visible = False
        Me.DoubleBuffered = True
        If My.Settings.IniDir <> "" Then
            OpenFileDialog1.InitialDirectory = My.Settings.IniDir
        End If
        Button1.Select()
    End Sub

    ''' <summary>
    ''' Busy-waits while pumping the message queue, so the progress bar repaints and the form stays
    ''' responsive; other click handlers can therefore run during the pause.
    ''' </summary>
    Private Sub wait(ByVal interval As Integer)
        Dim sw As Stopwatch = New Stopwatch
        sw.Start()
        Do While sw.ElapsedMilliseconds < interval
            Application.DoEvents()
        Loop
        sw.Stop()
    End Sub

#End Region
    ''' <summary>
    ''' Set when the backup branch has already advanced the progress bar, so the rename that follows
    ''' in the same click does not advance it a second time; cleared after the final save.
    ''' </summary>
    Dim backupProgress As Boolean = False
#Region "Step 01: Rename Animation (and create backup)"

    ''' <summary>
    ''' Step 1: optionally backs up the loaded file once, then renames it in place and points
    ''' TextBox1 at the new path so steps 2 and 3 use the renamed file.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Try
            Dim newName As String
            If Me.TextBox1.Text <> "C:\..." OrElse TextBox1.Text.EndsWith(".onim") Then
                newName = IO.Path.GetDirectoryName(Me.TextBox1.Text) & "/" & Me.TextBox2.Text
                If Not TextBox2.Text.EndsWith(".onim") Then
                    newName &= ".onim"
                End If
                ' The name clash is checked before any backup is made, so a rename that would
                ' collide leaves no stray backup folder behind.
                If IO.File.Exists(newName) Then
                    MsgBox("Please choose a different filename as that already exists", Me.exclam)
                    Exit Sub
                End If
                If Me.CheckBox1.Checked Then
                    sv = System.IO.Path.GetDirectoryName(Me.TextBox1.Text) & "\" & backUpFolder
                    If System.IO.Directory.Exists(sv) = False Then
                        System.IO.Directory.CreateDirectory(sv)
                        ' The counter restarts whenever the backup root has to be created, so the
                        ' first backup in a fresh folder gets the unnumbered name.
                        My.Settings.BackupCountStr = 0
                    End If
                    If System.IO.Directory.Exists(sv) Then
                        ' One backup per loaded file: the flag and the disabled check box hold
                        ' until another file is loaded or the form is reset.
                        If Me.fileBackedUp = False Then
                            If MsgBox("Would you like to give your backup a custom name?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                                If Dialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                                    If Dialog1.TextBox1.Text <> "" AndAlso Dialog1.TextBox2.Text <> "" Then
                                        tmpDir = "\" & Dialog1.TextBox1.Text
                                        If Dialog1.TextBox2.Text.EndsWith(".onim") Then
                                            backupAnimFileName = "\" & Dialog1.TextBox2.Text
                                        Else
                                            backupAnimFileName = "\" & Dialog1.TextBox2.Text & ".onim"
                                        End If
                                    End If
                                Else : Exit Sub
                                End If
                            Else
                                ' Default naming: a counter of 0 gives "\Animation Backup", a
                                ' counter of 2 gives "\Animation Backup 2"; the copied file is
                                ' always named AnimationBackup.onim.
                                If My.Settings.BackupCountStr = 0 Then
                                    tmpDir = "\Animation Backup"
                                Else : tmpDir = "\Animation Backup " & My.Settings.BackupCountStr.ToString
                                End If
                                backupAnimFileName = "\AnimationBackup.onim"
                            End If

                            Try
                                System.IO.Directory.CreateDirectory(sv & tmpDir)
                                ' File.Copy does not overwrite, so an existing backup file of the
                                ' same name throws; the error is shown and the rename is not
                                ' attempted.
                                System.IO.File.Copy(TextBox1.Text, sv & tmpDir & backupAnimFileName)
                                Me.fileBackedUp = True
                                Me.CheckBox1.Enabled = False
                            Catch ex As Exception
                                MsgBox(ex.Message, exclam)
                                Exit Sub
                            End Try

                            ' The counter advances only after a successful copy, so a failed
                            ' backup does not skip a number.
                            My.Settings.BackupCountStr += 1
                            incrementProgressBar() 'progress bar increment
                            MsgBox("Created a backup of your animation here """ & sv & tmpDir & backupAnimFileName & """", MsgBoxStyle.Information)
                            backupProgress = True
                        End If
                    End If
                End If

                If Me.TextBox2.Text.EndsWith(".onim") Then
                    ' RenameFile takes a bare new name rather than a path, so the file stays in
                    ' its folder and TextBox1 is rebuilt from the old directory.
                    My.Computer.FileSystem.RenameFile(TextBox1.Text, Me.TextBox2.Text)
                    TextBox1.Text = System.IO.Path.GetDirectoryName(TextBox1.Text) & "\" & System.IO.Path.GetFileName(Me.TextBox2.Text)
                Else
                    My.Computer.FileSystem.RenameFile(TextBox1.Text, Me.TextBox2.Text & ".onim")
                    TextBox1.Text = System.IO.Path.GetDirectoryName(TextBox1.Text) & "\" & System.IO.Path.GetFileName(Me.TextBox2.Text) & ".onim"
                End If
                Me.TextBox3.Enabled = True
                Me.Button2.Enabled = True
                If backupProgress = False Then
                    incrementProgressBar() 'progress bar increment
                End If
            End If
        Catch ex As Exception
            ' The rename's collision error is recognised by its message text and shown as the same
            ' prompt used by the earlier existence check.
            If ex.Message.ToLower.Contains("file already exists") Then
                MsgBox("Please choose a different filename as that already exists", Me.exclam)
            Else : MsgBox(ex.Message, Me.exclam)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Advances the bar by 25 every half second until it reaches Maximum, then waits a second,
    ''' shows Label11 and drops back to Minimum. Increment clamps at Maximum, so the loop always
    ''' ends; with a range of 0 to 100 the animation takes about two seconds.
    ''' </summary>
    Private Sub incrementProgressBar()
        While Me.ProgressBar1.Value <> Me.ProgressBar1.Maximum
            Me.Label11.Visible = False
            wait(500)
            Me.ProgressBar1.Increment(25)
        End While
        If Me.ProgressBar1.Value = Me.ProgressBar1.Maximum Then
            wait(1000)
            Me.Label11.Visible = True
            Me.ProgressBar1.Value = Me.ProgressBar1.Minimum
        End If
    End Sub
#End Region

#Region "Step 02: Browse for Exported Anim Dir (and re-import edited openformat files)"

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' The dialog reopens only through Retry below; choosing the folder already shown, or
        ' cancelling, ends the loop with nothing changed.
        While Me.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK AndAlso Me.FolderBrowserDialog1.SelectedPath <> Me.TextBox3.Text
            Try

                Dim expFolder As New IO.DirectoryInfo(Me.FolderBrowserDialog1.SelectedPath) 'searches in the chosen directory
                Dim FolderinPath() As IO.DirectoryInfo = expFolder.GetDirectories
                Dim curFolder As IO.DirectoryInfo
                Dim FilesinFolder() As IO.FileInfo
                Dim curFile As IO.FileInfo = Nothing

                ' Every file in every immediate subfolder must have ".onim" in its name; the first
                ' that does not asks to retry, which reopens the dialog, or cancel, which abandons
                ' the step.
                For Each curFolder In FolderinPath 'loops for every folder
                    FilesinFolder = curFolder.GetFiles
                    For Each curFile In FilesinFolder 'loops for every file
                        If curFile.ToString.Contains(".onim") = False Then
                            If MsgBox("Couldn't find any .onim files, please make sure you selected the correct folder", MsgBoxStyle.RetryCancel + Me.exclam) = MsgBoxResult.Retry Then
                                Continue While
                            Else : Exit Sub
                            End If
                        End If
                    Next
                Next
                ' curFile is non-empty only if some subfolder held at least one file, so a folder
                ' whose subfolders are all empty is not accepted.
                If curFile IsNot Nothing Then
                    Me.TextBox3.Text = Me.FolderBrowserDialog1.SelectedPath
                    Me.Button4.Enabled = True
                End If

            Catch ex As Exception
                MsgBox(ex.Message, Me.exclam)
                Exit Sub
            End Try
            ' One pass per dialog: after a successful check the loop ends instead of showing the
            ' dialog again.
            Exit While
        End While
    End Sub

    ''' <summary>
    ''' Step 2: copies the renamed animation into the first subfolder of the chosen export folder
    ''' only, asking before overwriting a file of the same name there.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Try

            Dim expFolder As New IO.DirectoryInfo(Me.TextBox3.Text) 'searches in the chosen directory
            Dim FolderinPath() As IO.DirectoryInfo = expFolder.GetDirectories()

            Dim curFolder As IO.DirectoryInfo
            Dim exportedAnimDir As IO.DirectoryInfo

            For Each curFolder In FolderinPath 'loops for one folder
                exportedAnimDir = curFolder
                exportedAnimDirPath = System.IO.Path.GetFileName(Me.TextBox3.Text)

                ' Rebuilt from the parent directory, the chosen folder's name and the subfolder's
                ' name, which together give the subfolder's full path.
                Dim filesDir As String = System.IO.Path.GetDirectoryName(Me.TextBox3.Text) & "\" & exportedAnimDirPath & "\" & exportedAnimDir.Name

                If System.IO.File.Exists(filesDir & "\" & System.IO.Path.GetFileName(TextBox1.Text)) = False Then
                    System.IO.File.Copy(Me.TextBox1.Text, filesDir & "\" & System.IO.Path.GetFileName(Me.TextBox1.Text), False)
                Else
                    ' Answering No leaves Button5 disabled.
                    If MsgBox("There is a file of the same name as """ & System.IO.Path.GetFileName(Me.TextBox1.Text) & """ in " & filesDir & vbCrLf & vbCrLf & "Would you like to overwrite it?", Me.exclam Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        System.IO.File.Copy(Me.TextBox1.Text, filesDir & "\" & System.IO.Path.GetFileName(Me.TextBox1.Text), True)
                    Else : Exit Sub
                    End If
                End If
                ' Only the first subfolder returned by GetDirectories receives the copy.
                Exit For
            Next

            incrementProgressBar() 'progress bar increment

            Me.Button5.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, Me.exclam)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Step 03: Browse for .oad in Exported Animation and Add animation reference line to the rest of file"

    ''' <summary>
    ''' Step 3: reads the first .oad file at the top of the export folder. It drops blank lines and
    ''' every line containing "}", then appends one new crAnimation line and a closing brace, and
    ''' loads the result into the editor for review before saving.
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Try
            Me.madeLinCopy = False

            Dim expFolder As New IO.DirectoryInfo(Me.TextBox3.Text) 'searches in the chosen directory
            Dim FilesinFolder() As IO.FileInfo = expFolder.GetFiles("*.oad")
            Dim curFile As IO.FileInfo

            If FilesinFolder.Count = 0 Then
                MsgBox("Couldn't find the .oad file", Me.exclam)
                Exit Sub
            End If

            For Each curFile In FilesinFolder 'loops for every file
                ' Only the first match is used; oadFileLoc keeps that path for the save in
                ' Button6_Click.
                Me.oadFileLoc = Me.TextBox3.Text & "\" & curFile.Name
                Exit For
            Next

            Dim oadfileSL() As String = System.IO.File.ReadAllLines(Me.oadFileLoc)
            Dim oadFile As New List(Of String) 'shorten and remove blank lines
            Dim curLine As String


            For Each curLine In oadfileSL 'finds all lines except for } and blank line
                If curLine.Contains("}") = False AndAlso curLine <> "" Then
                    oadFile.Add(curLine)
                End If
            Next

            For Each line As String In oadFile
                If line.TrimStart.StartsWith("crAnimation") AndAlso Me.madeLinCopy = False Then
                    Me.madeLinCopy = True
                    ' The new line keeps the matched line's text up to and including its first
                    ' backslash and adds the renamed file name. With no backslash, IndexOf gives
                    ' -1, the prefix is empty and the line is just the file name. If no line
                    ' starts with crAnimation, neither this line nor the closing brace is added.
                    Dim ln As String = line.Substring(0, line.IndexOf("\") + 1) & System.IO.Path.GetFileName(Me.TextBox1.Text)
                    oadFile.Add(ln)
                    oadFile.Add("}")
                    ' Leaving the loop straight after the two Add calls matters: changing a List
                    ' while For Each walks it makes the next iteration throw.
                    Exit For
                End If
            Next

            incrementProgressBar() 'progress bar increment

            Me.TextBox4.Clear()
            ' The editor becomes writable so the generated text can be adjusted before it is
            ' written back.
            Me.TextBox4.ReadOnly = False
            Me.Button6.Enabled = True
            For Each ln As String In oadFile
                Me.TextBox4.AppendText(ln & vbCrLf)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, Me.exclam)
            Exit Sub
        End Try
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Try
            ' Overwrites the .oad found in step 3 with the editor text; WriteLine adds one more
            ' line break after the text's own trailing line break.
            Dim SW As New IO.StreamWriter(Me.oadFileLoc)
            SW.WriteLine(Me.TextBox4.Text)
            SW.Close()
            incrementProgressBar() 'progress bar increment
            ' Opens the export folder with the shell so the saved file can be dragged out; the
            ' short wait lets that window appear before the message box.
            Process.Start(Me.TextBox3.Text)
            wait(1000)
            If MsgBox("Successfully Saved!" & vbCrLf & vbCrLf & "Drag """ & System.IO.Path.GetFileName(Me.oadFileLoc) & """ into OpenIV" & vbCrLf & " 'anims.img' archive and you're done!" & vbCrLf & vbCrLf & "Would you like to reset the form?", MsgBoxStyle.Information Or MsgBoxStyle.MsgBoxSetForeground Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Me.Button5.Enabled = False
                Me.Button4.Enabled = False
                Me.TextBox3.Enabled = False
                Me.Button2.Enabled = False
                Me.TextBox2.Enabled = False
                Me.Button3.Enabled = False
                Me.CheckBox1.Enabled = False
                Me.TextBox2.Text = ""
                Me.TextBox3.Text = "C:\..."
                Me.TextBox1.Text = "C:\..."
                Me.TextBox4.Text = ""
                Me.Button6.Enabled = False
                Me.fileBackedUp = False
                Me.exportedAnimDirPath = Nothing
                Me.madeLinCopy = False
                Me.oadFileLoc = Nothing
                Me.tmpDir = Nothing
                Me.sv = Nothing
                Me.extended = False
                Me.backupAnimFileName = Nothing
            End If
            ' These dialog fields and backupProgress are cleared whether or not the form reset was
            ' chosen.
            Dialog1.TextBox1.Text = ""
            Dialog1.TextBox2.Text = ""
            Dialog1.Panel1.Visible = False
            Dialog1.Panel2.Visible = False
            backupProgress = False
        Catch ex As Exception
            MsgBox(ex.Message, Me.exclam)
        End Try
    End Sub
#End Region

#Region "Panel + Website"

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Opens the site constant with the shell's default handler.
        Call Process.Start(URL)
    End Sub

    Private Sub PictureBox1_MouseEnter(sender As Object, e As EventArgs) Handles PictureBox1.MouseEnter
        ' The hand cursor set here is put back by PictureBox1_MouseLeave.
        Me.Cursor = Cursors.Hand
        ' Shown just below the pointer: under it, the tip takes the mouse from the banner, which
        ' hides it again.
        ToolTip1.Show("Visit developer's site", PictureBox1, PictureBox1.PointToClient(MousePosition) + New Drawing.Size(0, 20))
    End Sub

    Private Sub PictureBox1_MouseLeave(sender As Object, e As EventArgs) Handles PictureBox1.MouseLeave
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Anchoring Fix"

    ''' <summary>
    ''' Pins the listed controls to the left edge so they hold their size and place while the form's
    ''' width changes.
    ''' </summary>
    Private Sub ReleaseAnchors()
        Me.Button1.Anchor = Anchors.Left + Anchors.Top
        Me.TextBox1.Anchor = Anchors.Left + Anchors.Top
        Me.TextBox2.Anchor = Anchors.Left + Anchors.Top
        Me.TextBox3.Anchor = Anchors.Left + Anchors.Top
        Me.Button2.Anchor = Anchors.Left + Anchors.Top
        Me.Button3.Anchor = Anchors.Left + Anchors.Top
        Me.CheckBox1.Anchor = Anchors.Left + Anchors.Top
        Me.Label11.Anchor = Anchors.Left + Anchors.Bottom
        Me.Button6.Anchor = Anchors.Left + Anchors.Bottom
        Me.TextBox4.Anchor = Anchors.Left + Anchors.Top + Anchors.Bottom
        Me.ProgressBar1.Anchor = Anchors.Left + Anchors.Bottom
        Me.LinkLabel1.Anchor = Anchors.Left + Anchors.Top
    End Sub

    ''' <summary>
    ''' Restores right-edge anchoring so the boxes stretch and the buttons follow the right edge
    ''' when the form is resized.
    ''' </summary>
    Private Sub NormaliseAnchors()
        Me.Button1.Anchor = Anchors.Right + Anchors.Top
        Me.TextBox1.Anchor = Anchors.Left + Anchors.Top + Anchors.Right
        Me.TextBox2.Anchor = Anchors.Left + Anchors.Top + Anchors.Right
        Me.TextBox3.Anchor = Anchors.Left + Anchors.Top + Anchors.Right
        Me.Button2.Anchor = Anchors.Right + Anchors.Top
        Me.Button3.Anchor = Anchors.Right + Anchors.Top
        Me.CheckBox1.Anchor = Anchors.Right + Anchors.Top
        Me.Label11.Anchor = Anchors.Right + Anchors.Bottom
        Me.Button6.Anchor = Anchors.Right + Anchors.Bottom
        Me.TextBox4.Anchor = Anchors.Left + Anchors.Top + Anchors.Bottom + Anchors.Right
        Me.ProgressBar1.Anchor = Anchors.Left + Anchors.Right + Anchors.Bottom
        Me.LinkLabel1.Anchor = Anchors.Right + Anchors.Top
    End Sub

#End Region

    ''' <summary>
    ''' Zeroes the saved counter, so the next default backup is named "\Animation Backup" again; if
    ''' that folder already holds AnimationBackup.onim, the copy in Button3_Click fails.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        My.Settings.BackupCountStr = 0
        MsgBox("Reset to " & My.Settings.BackupCountStr.ToString)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Opens the demo video constant with the shell's default handler.
        Process.Start(vidLink)
    End Sub

    Private Sub unused()
        extended = Not (extended)

        Try
            If extended = True Then
                If Me.Width > 551 AndAlso Me.Width < 553 Then
                    Me.WebBrowser1.Visible = True
                    ReleaseAnchors()
                    While Me.Width < 1215
                        Me.Width += 20
                        Me.Refresh()
                    End While
                    Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
                End If
            Else
                While Me.Width > 552
                    Me.Width -= 20
                    Me.Refresh()
                End While
                Me.WebBrowser1.Visible = False
                NormaliseAnchors()
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
            End If
        Catch ex As Exception
            Me.Size = New Drawing.Size(552, 663)
            NormaliseAnchors()
            Me.WebBrowser1.Visible = False
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        End Try
    End Sub

    ''' <summary>
    ''' On first show for a version, writes the embedded changelog into the temp folder, opens it,
    ''' and then sets the registry value so it does not open on later launches.
    ''' </summary>
    Private Sub C_A_H_T_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        readkey()
        If readkey() = False Then
            Dim lines() As String = {My.Resources.C_A_H_T__v1_1_changelog}, pth As String
            pth = IO.Path.Combine(IO.Path.GetTempPath(), "C.A.H.T. v" & prodVer & " changelog.txt")
            System.IO.File.WriteAllLines(pth, lines)
            If IO.File.Exists(pth) Then
                Process.Start(pth)
                writeKey(True)
            End If
        End If

    End Sub
#Region "Registry Reading for changelog"
    ''' <summary>
    ''' Opens the per-version key under the current user's Software key for writing; that key exists
    ''' only after readkey has created it, and the value is stored as the text "True" or "False".
    ''' </summary>
    Private Sub writeKey(ByVal dontShowChangeLog As Boolean)

        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & Application.ProductName & "\" & prodVer, True)

        If dontShowChangeLog = True Then
            regkey.SetValue("DontShowChangeLog", "True")
        Else
            regkey.SetValue("DontShowChangeLog", "False")
        End If
    End Sub

    ''' <summary>
    ''' Creates the Software\product\version key path with the value "False" when it is missing,
    ''' then returns True only when the stored value is "True"; a missing value or any other value
    ''' gives False.
    ''' </summary>
    Private Function readkey() As Boolean
        Dim regkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\" & Application.ProductName & "\" & prodVer, True)
        If regkey Is Nothing Then
            regkey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software", True)
            regkey.CreateSubKey(Application.ProductName)
            regkey = regkey.OpenSubKey(Application.ProductName, True)
            regkey.CreateSubKey(prodVer)
            regkey = regkey.OpenSubKey(prodVer, True)
            regkey.SetValue("DontShowChangeLog", "False")
        End If
        If regkey.GetValue("DontShowChangeLog", "False") = "False" Then
            Return False
        ElseIf regkey.GetValue("DontShowChangeLog", "False") = "True" Then
            Return True
        Else : Return False
        End If
    End Function

    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        ' Storing "False" makes the changelog open again on the next launch.
        writeKey(False)
    End Sub

#End Region

End Class
