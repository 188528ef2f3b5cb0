<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives Form1 as the program shows it: each test opens the form, works its controls and closes it.
Public Class Form1Tests
    Implements IDisposable

    Private ReadOnly root As String = Path.Combine(Path.GetTempPath(), "exifadd-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly form As New ExifAdd.Form1()

    Public Sub New()
        Directory.CreateDirectory(root)
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Close()
        Directory.Delete(root, True)
    End Sub

    Private Function Folder(ParamArray parts() As String) As String
        Dim p = Path.Combine(root, Path.Combine(parts))
        Directory.CreateDirectory(p)
        Return p
    End Function

    ' The reference picture: an 8x8 JPEG whose Exif holds DateTimeOriginal 2019:05:03 14:22:10 and a GPS position.
    Private Shared ReadOnly Reference As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", "ref.jpg")

    Private Shared Sub SavePlainJpeg(path As String)
        Using picture As New Bitmap(8, 8)
            picture.Save(path, ImageFormat.Jpeg)
        End Using
    End Sub

    ' Clicks the button while a timer hands the modal dialog that it opens to answer.
    Private Sub ClickAnswering(button As Button, answer As Action(Of Form))
        Dim answered = False
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick,
                Sub()
                    ' Any open form other than the one under test counts as the dialog. The timer
                    ' is stopped before answering, so a second tick cannot answer again.
                    For Each dialog As Form In Application.OpenForms
                        If dialog IsNot form Then
                            timer.Stop()
                            answered = True
                            answer(dialog)
                            Exit For
                        End If
                    Next
                End Sub
            timer.Start()
            ' PerformClick returns only after the modal dialog closes. The timer still ticks
            ' during the dialog's own message loop, and that is where the answer runs.
            button.PerformClick()
        End Using
        ' Fails the test when the click never opened a dialog for the timer to find.
        Assert.True(answered)
    End Sub

    <Fact>
    Public Sub CreatesTheTargetsThatHaveAReferenceAtTheSameRelativePath()
        ' The three trees mirror one another, and each input name either has a reference at the
        ' same relative path or deliberately lacks one.
        Dim referenceFolder = Folder("ref")
        Dim inputFolder = Folder("in")
        Dim outputFolder = Folder("out")
        Folder("ref", "sub")
        Folder("in", "sub")
        For Each name In {"a.jpg", Path.Combine("sub", "b.jpg")}
            File.Copy(Reference, Path.Combine(referenceFolder, name))
            SavePlainJpeg(Path.Combine(inputFolder, name))
        Next
        ' A reference whose capture date is left blank, as some cameras write it.
        Dim latin1 = Text.Encoding.GetEncoding(28591)
        ' Latin-1 maps every byte to one character, so the JPEG bytes survive the text round trip.
        ' The blank value has the same 19 characters, with colons and a space at the same places,
        ' so the Exif layout is unchanged.
        File.WriteAllText(Path.Combine(referenceFolder, "blank.jpg"), File.ReadAllText(Reference, latin1).Replace("2019:05:03 14:22:10", "    :  :     :  :  "), latin1)
        SavePlainJpeg(Path.Combine(inputFolder, "blank.jpg"))
        ' lonely.jpg has no reference, plain.jpg has a reference without the date or position, and
        ' note.txt is not a picture. None of the three should produce output.
        SavePlainJpeg(Path.Combine(inputFolder, "lonely.jpg"))
        SavePlainJpeg(Path.Combine(inputFolder, "plain.jpg"))
        SavePlainJpeg(Path.Combine(referenceFolder, "plain.jpg"))
        File.WriteAllText(Path.Combine(inputFolder, "note.txt"), "not a picture")
        File.Copy(Reference, Path.Combine(referenceFolder, "note.txt"))

        form.TextBox参照画像フォルダ.Text = referenceFolder
        form.TextBox入力画像フォルダ.Text = inputFolder
        form.TextBox出力画像フォルダ.Text = outputFolder
        form.CheckBoxサブフォルダも対象.Checked = True
        form.CheckBox撮影日時.Checked = True
        form.CheckBox緯度経度.Checked = True
        form.CheckBox更新日を撮影日にする.Checked = True
        form.ButtonExif情報付き画像作成.PerformClick()

        ' Ordinal sorting puts a.jpg, blank.jpg and sub/b.jpg in that order, which the index
        ' checks below rely on.
        Dim written = Directory.GetFiles(outputFolder, "*", SearchOption.AllDirectories)
        Array.Sort(written)
        Assert.Equal({Path.Combine(outputFolder, "a.jpg"), Path.Combine(outputFolder, "blank.jpg"), Path.Combine(outputFolder, "sub", "b.jpg")}, written)
        ' Only a.jpg and sub/b.jpg are checked, because blank.jpg's reference has no capture date
        ' to copy onto the file time.
        For Each p In {written(0), written(2)}
            Assert.Equal(New Date(2019, 5, 3, 14, 22, 10), File.GetLastWriteTime(p))
        Next
        Assert.True(form.ProgressBar.Visible)
        ' The maximum is 6 because every input file is counted: a, sub/b, blank, lonely, plain and
        ' note.txt, skipped ones included.
        Assert.Equal(6, form.ProgressBar.Maximum)
        Assert.Equal(6, form.ProgressBar.Value)
    End Sub

    <Fact>
    Public Sub AMissingFolderShowsItsMessageAndWritesNothing()
        Dim existing = Folder("in")
        Dim outputFolder = Folder("out")
        Dim missing = Path.Combine(root, "missing")
        File.Copy(Reference, Path.Combine(existing, "a.jpg"))
        ' In each case exactly one folder is missing, so the message shows which check fired, in
        ' the order input, reference, output.
        For Each c In {({missing, existing, outputFolder}, "対象画像フォルダがありません"),
                       ({existing, missing, outputFolder}, "参照画像フォルダがありません"),
                       ({existing, existing, missing}, "保存画像フォルダがありません")}
            form.TextBox入力画像フォルダ.Text = c.Item1(0)
            form.TextBox参照画像フォルダ.Text = c.Item1(1)
            form.TextBox出力画像フォルダ.Text = c.Item1(2)
            Dim message As String = Nothing
            ClickAnswering(form.ButtonExif情報付き画像作成,
                Sub(box)
                    ' Mono draws the text of its message box and keeps it in this field.
                    message = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                    box.Close()
                End Sub)
            Assert.Equal(c.Item2, message)
        Next
        ' None of the three attempts wrote anything, and the missing folder was not created.
        Assert.Empty(Directory.GetFileSystemEntries(outputFolder))
        Assert.False(Directory.Exists(missing))
    End Sub

    <Fact>
    Public Sub TheReferenceButtonsTakeTheFolderThatTheDialogAccepts()
        For Each c In {(form.Button参照画像フォルダ, form.TextBox参照画像フォルダ, "参照画像フォルダ を指定して下さい"),
                       (form.Button対象画像フォルダ, form.TextBox入力画像フォルダ, "入力画像フォルダ を指定して下さい"),
                       (form.Button保存画像フォルダ, form.TextBox出力画像フォルダ, "出力画像フォルダ を指定して下さい")}
            ' Each chosen folder is named after the description expected for that button, so every
            ' case gets its own distinct path.
            Dim chosen = Folder(c.Item3)
            Dim description As String = Nothing
            ClickAnswering(c.Item1,
                Sub(dialog)
                    description = form.FolderBrowserDialog1.Description
                    ' The path is set on the form's dialog component, and the OK result ends the
                    ' dialog's modal loop, so the form reads the path as the one accepted.
                    form.FolderBrowserDialog1.SelectedPath = chosen
                    dialog.DialogResult = DialogResult.OK
                End Sub)
            Assert.Equal(c.Item3, description)
            Assert.Equal(chosen, c.Item2.Text)
        Next
    End Sub

    Private Shared Function Shown(f As ExifAdd.Form1) As Object()
        Return {f.TextBox参照画像フォルダ.Text, f.TextBox入力画像フォルダ.Text, f.TextBox出力画像フォルダ.Text,
                f.CheckBoxサブフォルダも対象.Checked, f.CheckBox撮影日時.Checked, f.CheckBox緯度経度.Checked, f.CheckBox更新日を撮影日にする.Checked}
    End Function

    <Fact>
    Public Sub SettingsAreCopiedWhenTheFormClosesAndTheNextFormShowsThem()
        form.TextBox参照画像フォルダ.Text = "/photos/ref"
        form.TextBox入力画像フォルダ.Text = "/photos/in"
        form.TextBox出力画像フォルダ.Text = "/photos/out"
        ' Each box is flipped rather than set, so the saved value differs from whatever the form
        ' loaded at start.
        form.CheckBoxサブフォルダも対象.Checked = Not form.CheckBoxサブフォルダも対象.Checked
        form.CheckBox撮影日時.Checked = Not form.CheckBox撮影日時.Checked
        form.CheckBox緯度経度.Checked = Not form.CheckBox緯度経度.Checked
        form.CheckBox更新日を撮影日にする.Checked = Not form.CheckBox更新日を撮影日にする.Checked
        Dim expected = Shown(form)
        ' Closing the form is the step expected to copy the seven values into the settings.
        form.Close()

        Dim settings = Global.ExifAdd.My.MySettings.Default
        Assert.Equal(expected, {settings.参照画像フォルダ, settings.対象画像フォルダ, settings.保存画像フォルダ,
                                settings.サブフォルダも対象, settings.撮影日時, settings.緯度経度, settings.更新日を撮影日にする})
        ' A second form, loading from the same settings, should show exactly the values the first
        ' one held.
        Using nextForm As New ExifAdd.Form1()
            nextForm.Show()
            Assert.Equal(expected, Shown(nextForm))
            nextForm.Close()
        End Using
    End Sub

    <Fact>
    Public Sub TheContextMenuCopiesAndPastesInTheFocusedBox()
        form.TextBox入力画像フォルダ.Text = "/photos/in"
        form.TextBox入力画像フォルダ.Focus()
        form.TextBox入力画像フォルダ.SelectAll()
        ' Items are looked up by name in the box's own context menu, so the copy works on the
        ' focused box with its text fully selected.
        form.TextBox入力画像フォルダ.ContextMenuStrip.Items("ToolStripMenuItemコピー").PerformClick()
        form.TextBox出力画像フォルダ.Text = ""
        form.TextBox出力画像フォルダ.Focus()
        ' The output box is cleared first, so its text afterwards can only have come from the
        ' paste.
        form.TextBox出力画像フォルダ.ContextMenuStrip.Items("ToolStripMenuItem貼り付け").PerformClick()
        Assert.Equal("/photos/in", form.TextBox出力画像フォルダ.Text)
    End Sub
End Class
