''' <summary>
''' Each step of the window, on an animation "walk_custom.onim" in a folder of its
''' own and an export folder that holds a subfolder "clips" of .onim files and an .oad.
''' </summary>
Public Class StepTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets two new temporary folders, so backups, renamed files and the .oad never meet
    ''' those of another test.
    ''' </summary>
    Private ReadOnly animDir As String = NewFolder(), exportDir As String = NewFolder()
    Private ReadOnly animation As String = Path.Combine(animDir, "walk_custom.onim")
    Private ReadOnly oad As String = Path.Combine(exportDir, "anims.oad")
    Private ReadOnly form As C_A_H_T

    ''' <summary>
    ''' The files are written before OpenForm, so the window starts with the animation and a "clips"
    ''' subfolder holding one .onim, and the .oad lists that .onim on one tab-indented crAnimation
    ''' line.
    ''' </summary>
    Public Sub New()
        File.WriteAllText(animation, "my animation")
        Directory.CreateDirectory(Path.Combine(exportDir, "clips"))
        File.WriteAllText(Path.Combine(exportDir, "clips", "walk.onim"), "walk")
        ' The .oad is written with LF endings; AddTheReferenceLine expects the form to show it
        ' back with CRLF endings.
        File.WriteAllText(oad, "Version 8 2" & vbLf & "{" & vbLf & vbTab & "crAnimation clips\walk.onim" & vbLf & vbLf & "}" & vbLf)
        form = OpenForm()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
    End Sub

    ''' <summary>
    ''' With no parts this is the backup root beside the animation; Backup("mine", "before.onim")
    ''' gives animDir/_Animation Backup_/mine/before.onim.
    ''' </summary>
    Private Function Backup(ParamArray parts() As String) As String
        Return Path.Combine({animDir, "_Animation Backup_"}.Concat(parts).ToArray)
    End Function

    Private Sub Browse()
        Click(form.Button1, PickFile(animation))
    End Sub

    ''' <summary>
    ''' The answers go, in order, to the dialogs that Button3 opens; a dialog with no answer is
    ''' listed as unanswered, and answers left over fail Answering's empty-queue check.
    ''' </summary>
    Private Function Rename(newName As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        form.TextBox2.Text = newName
        Return Click(form.Button3, answers)
    End Function

    ''' <summary>
    ''' SelectedPath is set before the click, so the first answer only has to press OK on the folder
    ''' browser; the rest go to messages shown after the pick.
    ''' </summary>
    Private Function PickExport(folder As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        form.FolderBrowserDialog1.SelectedPath = folder
        Return Click(form.Button2, {Press("OK")}.Concat(answers).ToArray)
    End Function

    ''' <summary>Steps 3 and 4: browse, then rename to "myanim" without a backup.</summary>
    Private Function ToExport() As List(Of String)
        Browse()
        ' With CheckBox1 unchecked, the rename asks nothing about a backup, so ToExport returns an
        ' empty list, as RenameWithoutBackup checks.
        form.CheckBox1.Checked = False
        Return Rename("myanim")
    End Function

    ''' <summary>Steps 3 to 5: renamed without a backup, then the export picked.</summary>
    Private Sub ToAppend()
        ToExport()
        PickExport(exportDir)
    End Sub

    ''' <summary>Steps 3 to 5, then the animation appended.</summary>
    Private Sub ToReference()
        ToAppend()
        Click(form.Button4)
    End Sub

    ''' <summary>
    ''' Both boxes are filled before OK because Dialog1 stays open while either one is empty.
    ''' </summary>
    Private Function FillDialog1(folderName As String, fileName As String) As Action(Of Form)
        Return Sub(dialog)
                   DirectCast(dialog, Dialog1).TextBox1.Text = folderName
                   DirectCast(dialog, Dialog1).TextBox2.Text = fileName
                   Press("OK")(dialog)
               End Sub
    End Function

    <Fact>
    Public Sub BrowseFillsTheNameAndKeepsTheFolder()
        Browse()
        Assert.Equal(animation, form.TextBox1.Text)
        Assert.Equal("walk_custom", form.TextBox2.Text)
        Assert.True(form.Button3.Enabled AndAlso form.CheckBox1.Enabled)
        Assert.Equal(animDir, GTA_IV_Animation_Tool.My.MySettings.Default.IniDir)
        Using nextStart As C_A_H_T = OpenForm()
            Assert.Equal(animDir, nextStart.OpenFileDialog1.InitialDirectory)
        End Using
    End Sub

    <Fact>
    Public Sub RenameWithNumberedBackup()
        Browse()
        ' No picks the numbered backup instead of Dialog1; seen(1) is the message, answered by OK,
        ' that names the backup file.
        Dim seen As List(Of String) = Rename("myanim", Press("No"), Press("OK"))
        Assert.Equal("my animation", File.ReadAllText(Backup("Animation Backup", "AnimationBackup.onim")))
        Assert.Contains("AnimationBackup.onim", seen(1))
        Assert.True(File.Exists(Path.Combine(animDir, "myanim.onim")))
        Assert.False(File.Exists(animation))
        Assert.True(form.Button2.Enabled)
    End Sub

    <Fact>
    Public Sub BackupsAreNumberedAndANameTakenIsRefused()
        Browse()
        ' Renaming to the file's current name is refused before any backup folder is created.
        Assert.Equal({"Please choose a different filename as that already exists"}, Rename("walk_custom", Press("OK")))
        Assert.False(Directory.Exists(Backup()))
        Rename("first", Press("No"), Press("OK"))
        ' A second animation from the same folder goes to the next numbered backup folder.
        File.WriteAllText(animation, "second animation")
        Using again As C_A_H_T = OpenForm()
            Click(again.Button1, PickFile(animation))
            again.TextBox2.Text = "second"
            Click(again.Button3, Press("No"), Press("OK"))
        End Using
        Assert.Equal("my animation", File.ReadAllText(Backup("Animation Backup", "AnimationBackup.onim")))
        Assert.Equal("second animation", File.ReadAllText(Backup("Animation Backup 1", "AnimationBackup.onim")))
    End Sub

    <Fact>
    Public Sub RenameWithCustomNamedBackup()
        Browse()
        ' Yes opens Dialog1, and the folder and file name typed there replace the numbered backup
        ' path.
        Rename("myanim", Press("Yes"), FillDialog1("mine", "before"), Press("OK"))
        Assert.Equal("my animation", File.ReadAllText(Backup("mine", "before.onim")))
        Assert.True(File.Exists(Path.Combine(animDir, "myanim.onim")))
    End Sub

    <Fact>
    Public Sub Dialog1MarksAnEmptyBoxAndCancelDoesNothing()
        Browse()
        Dim marks As String = Nothing
        ' One answer presses OK with an empty file name, records whether Dialog1 stayed open and
        ' which panels show, then cancels, so that no second answer is needed.
        Rename("myanim", Press("Yes"), Sub(dialog)
                                           Dim names As Dialog1 = DirectCast(dialog, Dialog1)
                                           names.TextBox1.Text = "mine"
                                           names.TextBox2.Text = ""
                                           Press("OK")(dialog)
                                           marks = String.Join(",", names.Visible, names.Panel1.Visible, names.Panel2.Visible)
                                           Press("Cancel")(dialog)
                                       End Sub)
        ' Still visible, folder box accepted, file-name box marked.
        Assert.Equal("True,False,True", marks)
        ' After Cancel the animation keeps its name, no backup is made, and Button2 stays
        ' disabled.
        Assert.True(File.Exists(animation))
        Assert.False(Directory.Exists(Backup("mine")))
        Assert.False(form.Button2.Enabled)
    End Sub

    <Fact>
    Public Sub RenameWithoutBackup()
        Assert.Empty(ToExport())
        Assert.True(File.Exists(Path.Combine(animDir, "myanim.onim")))
        Assert.False(Directory.Exists(Backup()))
    End Sub

    <Fact>
    Public Sub PickTheExportedFolder()
        ToAppend()
        Assert.Equal(exportDir, form.TextBox3.Text)
        Assert.True(form.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub AFolderWithOtherFilesIsRefused()
        ToExport()
        ' One file that is not an .onim in "clips" is enough to refuse the folder; seen(0) is the
        ' folder browser and seen(1) is the refusal, closed with Cancel.
        File.WriteAllText(Path.Combine(exportDir, "clips", "readme.txt"), "not an animation")
        Dim seen As List(Of String) = PickExport(exportDir, Press("Cancel"))
        Assert.Equal("Couldn't find any .onim files, please make sure you selected the correct folder", seen(1))
        Assert.False(form.Button4.Enabled)
    End Sub

    <Fact>
    Public Sub AppendCopiesIntoTheFirstSubfolder()
        ToAppend()
        ' With no name clash, appending opens no dialog and copies the renamed animation into
        ' "clips".
        Assert.Empty(Click(form.Button4))
        Assert.Equal("my animation", File.ReadAllText(Path.Combine(exportDir, "clips", "myanim.onim")))
        Assert.True(form.Button5.Enabled)
    End Sub

    <Fact>
    Public Sub AppendOverwriteAnsweredNoKeepsTheFile()
        ToAppend()
        ' A file that already holds the name forces the overwrite question; No keeps its content
        ' and leaves Button5 disabled.
        File.WriteAllText(Path.Combine(exportDir, "clips", "myanim.onim"), "older")
        Assert.StartsWith("There is a file of the same name", Click(form.Button4, Press("No")).Single)
        Assert.Equal("older", File.ReadAllText(Path.Combine(exportDir, "clips", "myanim.onim")))
        Assert.False(form.Button5.Enabled)
    End Sub

    <Fact>
    Public Sub AddTheReferenceLine()
        ToReference()
        Click(form.Button5)
        ' The new crAnimation line comes after the last existing one and before the closing brace,
        ' and every line ends in CRLF.
        Assert.Equal("Version 8 2" & vbCrLf & "{" & vbCrLf & vbTab & "crAnimation clips\walk.onim" & vbCrLf & vbTab & "crAnimation clips\myanim.onim" & vbCrLf & "}" & vbCrLf, form.TextBox4.Text)
        Assert.False(form.TextBox4.ReadOnly)
        Assert.True(form.Button6.Enabled)
        ' Browsing again clears the text, so Save must not write it over the .oad.
        Click(form.Button1, PickFile(Path.Combine(animDir, "myanim.onim")))
        Assert.False(form.Button6.Enabled)
    End Sub

    <Fact>
    Public Sub AFolderWithNoOadIsReported()
        ToReference()
        ' The .oad is deleted after appending, so Button5 is what finds it missing and reports it
        ' in one message.
        File.Delete(oad)
        Assert.Equal({"Couldn't find the .oad file"}, Click(form.Button5, Press("OK")))
        Assert.False(form.Button6.Enabled)
    End Sub

    <Fact>
    Public Sub SaveWritesTheOadOpensTheFolderAndResets()
        ToReference()
        Click(form.Button5)
        Dim edited As String = form.TextBox4.Text
        ' Answering Yes to the success message leads to the export folder being handed to the
        ' opener, which WasOpened then checks.
        Assert.StartsWith("Successfully Saved!", Click(form.Button6, Press("Yes")).Single)
        ' The file holds the edited text plus one trailing newline.
        Assert.Equal(edited & Environment.NewLine, File.ReadAllText(oad))
        Assert.True(WasOpened(exportDir))
        ' After saving, both path boxes go back to the "C:\..." text and the name box empties.
        Assert.Equal({"C:\...", "C:\...", ""}, {form.TextBox1.Text, form.TextBox3.Text, form.TextBox2.Text})
        Assert.False(form.Button6.Enabled OrElse form.Button3.Enabled OrElse form.Button2.Enabled)
    End Sub

End Class
