' Copies chosen Exif items, the latitude and longitude tags and the capture date, from reference
' JPEGs onto target JPEGs that have the same relative path. The results are saved under an output
' folder with that same relative path. The folder paths and check boxes are restored from user
' settings on load and written back when the form closes. 実行 checks the three folders, walks the
' target files and pairs each JPEG with its reference. ExifCopy then creates the save folder,
' copies the selected items, saves the image and can set the file's modified time to the capture
' date. Menu items and labels act on the focused path box or open a folder.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text


Public Class Form1


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox参照画像フォルダ.Text = My.Settings.参照画像フォルダ
        TextBox入力画像フォルダ.Text = My.Settings.対象画像フォルダ
        TextBox出力画像フォルダ.Text = My.Settings.保存画像フォルダ
        CheckBoxサブフォルダも対象.Checked = My.Settings.サブフォルダも対象
        CheckBox撮影日時.Checked = My.Settings.撮影日時
        CheckBox緯度経度.Checked = My.Settings.緯度経度
        CheckBox更新日を撮影日にする.Checked = My.Settings.更新日を撮影日にする
    End Sub

    Private Sub Form1_Closed(sender As Object, e As EventArgs) Handles Me.Closed
        My.Settings.参照画像フォルダ = TextBox参照画像フォルダ.Text
        My.Settings.対象画像フォルダ = TextBox入力画像フォルダ.Text
        My.Settings.保存画像フォルダ = TextBox出力画像フォルダ.Text
        My.Settings.サブフォルダも対象 = CheckBoxサブフォルダも対象.Checked
        My.Settings.撮影日時 = CheckBox撮影日時.Checked
        My.Settings.緯度経度 = CheckBox緯度経度.Checked
        My.Settings.更新日を撮影日にする = CheckBox更新日を撮影日にする.Checked

    End Sub

    Private Sub ButtonExif情報付き画像作成_Click(sender As Object, e As EventArgs) Handles ButtonExif情報付き画像作成.Click
        実行()
    End Sub

    Private Sub 実行()
        Dim 対象画像フォルダ = TextBox入力画像フォルダ.Text
        ' Mid is 1-based, so starting at length plus 2 skips the folder text and one separator.
        ' For example, with folder "C:\in" (5 chars), "C:\in\a\b.jpg" yields "a\b.jpg" from
        ' position 7. This holds only when the folder text does not end with a separator.
        Dim 対象ルートLen = Len(対象画像フォルダ) + 2
        Dim 参照画像フォルダ = TextBox参照画像フォルダ.Text
        Dim 保存画像フォルダ = TextBox出力画像フォルダ.Text
        Dim 探索範囲 As SearchOption
        If CheckBoxサブフォルダも対象.Checked Then
            探索範囲 = SearchOption.AllDirectories
        Else
            探索範囲 = SearchOption.TopDirectoryOnly
        End If

        If Not Directory.Exists(対象画像フォルダ) Then
            MessageBox.Show("対象画像フォルダがありません")
            Exit Sub
        End If

        If Not Directory.Exists(参照画像フォルダ) Then
            MessageBox.Show("参照画像フォルダがありません")
            Exit Sub
        End If
        If Not Directory.Exists(保存画像フォルダ) Then
            MessageBox.Show("保存画像フォルダがありません")
            Exit Sub
        End If

        ' Every file is listed, not only JPEGs, so the progress bar maximum counts all of them and
        ' each one advances it.
        Dim 対象Paths() = Directory.GetFiles(対象画像フォルダ, "*", 探索範囲)
        ProgressBar.Maximum = 対象Paths.Length
        ProgressBar.Value = 0
        ProgressBar.Visible = True
        For cnt = 0 To 対象Paths.Length - 1
            Dim 対象path = 対象Paths(cnt)
            Dim 拡張子 = Path.GetExtension(対象path).ToLower()
            ' The extension is lowered first, so ".JPG" and ".Jpeg" also match.
            If 拡張子 = ".jpg" OrElse
                拡張子 = ".jpeg" OrElse
                拡張子 = ".jpe" OrElse
                拡張子 = ".jfif" Then

                ' The same relative tail is joined to the reference and save roots, so subfolder
                ' structure is mirrored in the output.
                Dim 対象rootpath根以降 As String = Mid(対象path, 対象ルートLen)
                Dim 参照path = Path.Combine(参照画像フォルダ, 対象rootpath根以降)
                Dim 保存path = Path.Combine(保存画像フォルダ, 対象rootpath根以降)
                ' A target with no reference at the same relative path is skipped, and nothing is
                ' written for it.
                If File.Exists(参照path) Then
                    ExifCopy(対象path, 参照path, 保存path)
                End If

            End If
            ProgressBar.Value = cnt + 1
        Next

    End Sub

    ''' <summary>
    ''' Both images are opened as bitmaps. Only the allowed property items are copied from the
    ''' reference onto the target bitmap, which is then re-encoded as JPEG at the save path.
    ''' </summary>
    Private Sub ExifCopy(対象path As String, 参照path As String, 保存path As String)
        保存フォルダ確認(保存path)
        Dim addDateTime = CheckBox撮影日時.Checked
        Dim addLocation = CheckBox緯度経度.Checked

        Dim 対象img = New Bitmap(対象path)
        'Exifあり 
        Dim 参照img = New Bitmap(参照path)
        ' If the reference has no property items, nothing is saved, and both bitmaps are released
        ' before leaving.
        If 参照img.PropertyItems Is Nothing OrElse
           参照img.PropertyItems.Length = 0 Then
            参照img.Dispose()
            対象img.Dispose()
            Exit Sub
        End If
        ' Stays at the run time when the reference has no readable ASCII capture-date tag, so the
        ' modified date then becomes the current time.
        Dim 更新日Now As Date = Now

        For Each item In 参照img.PropertyItems
            Dim sounyu As Boolean = False
            ' Items are matched by tag id. Every other tag in the reference is ignored.
            Select Case item.Id
                ' Exif GPS tags 1 to 4 are the latitude and longitude references (N/S, E/W) and values.
                Case 1, 2, 3, 4 '緯度, 経度
                    If addLocation Then sounyu = True

                ' Exif tag 36867 is the original capture date. Type 2 marks it as ASCII, which is
                ' the form Get更新日 can parse. The date is read for the modified time even when date
                ' copying is off.
                Case 36867 '撮影日時

                    If item.Type = 2 Then
                        If addDateTime Then sounyu = True
                        更新日Now = Get更新日(item)
                    End If
            End Select

            If sounyu Then

                対象img.SetPropertyItem(item)
            End If
        Next
        対象img.Save(保存path, ImageFormat.Jpeg)

        ' The modified time is set after the save, because the save itself would otherwise
        ' overwrite it.
        If CheckBox更新日を撮影日にする.Checked AndAlso
           Not IsNothing(更新日Now) Then
            File.SetLastWriteTime(保存path, 更新日Now)
        End If

        参照img.Dispose()

        対象img.Dispose()
    End Sub

    ''' <summary>
    ''' CreateDirectory also builds any missing intermediate folders, which mirrored subfolders
    ''' need.
    ''' </summary>
    Private Sub 保存フォルダ確認(保存path As String)
        Dim dir = Path.GetDirectoryName(保存path)
        If Not Directory.Exists(dir) Then
            Directory.CreateDirectory(dir)
        End If
    End Sub

    Private Function Get更新日(item As System.Drawing.Imaging.PropertyItem) As Date
        Const DateTakenDateFormat As String = "yyyy:MM:dd HH:mm:ss"
        Dim dateString As String = Encoding.ASCII.GetString(item.Value)
        Dim value As String = dateString.Trim(ChrW(0))
        ' "2019:05:03 14:22:10" parses after trailing NULs are trimmed, spaces around it allowed;
        ' any other shape, such as a blank date, gives the current time.
        Dim result As Date
        If DateTime.TryParseExact(value, DateTakenDateFormat, Nothing, Globalization.DateTimeStyles.AllowWhiteSpaces, result) Then Return result
        Return Now
    End Function


    Private Sub Label対象画像_Click(sender As Object, e As EventArgs) Handles Label対象画像.Click
        ProcessStart(TextBox入力画像フォルダ.Text)
    End Sub

    Private Sub Label参照画像_Click(sender As Object, e As EventArgs) Handles Label参照画像.Click
        ProcessStart(TextBox参照画像フォルダ.Text)
    End Sub

    Private Sub Label保存画像_Click(sender As Object, e As EventArgs) Handles Label保存画像.Click
        ProcessStart(TextBox出力画像フォルダ.Text)
    End Sub
    ''' <summary>
    ''' The folder path is handed to the shell to open. Any failure, such as an empty or missing
    ''' path, is swallowed so the click does nothing.
    ''' </summary>
    Sub ProcessStart(cmd As String)
        Cursor.Current = Cursors.WaitCursor

        Try
            Process.Start(cmd)
        Catch ex As Exception

        End Try
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub ToolStripMenuItem貼り付け_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem貼り付け.Click
        Dim selectTextBox = SelectedTextBox()
        If Not IsNothing(selectTextBox) Then
            selectTextBox.Paste()
        End If
    End Sub

    Private Sub ToolStripMenuItemコピー_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemコピー.Click
        Dim selectTextBox = SelectedTextBox()
        If Not IsNothing(selectTextBox) Then
            selectTextBox.Copy()
        End If
    End Sub
    ''' <summary>
    ''' Only the three folder boxes qualify. When none has focus the result is Nothing, and the
    ''' copy, paste and browse menu items then do nothing.
    ''' </summary>
    Private Function SelectedTextBox() As TextBox
        Dim b As TextBox
        If TextBox入力画像フォルダ.Focused Then
            b = TextBox入力画像フォルダ
        ElseIf TextBox参照画像フォルダ.Focused Then
            b = TextBox参照画像フォルダ
        ElseIf TextBox出力画像フォルダ.Focused Then
            b = TextBox出力画像フォルダ
        Else
            b = Nothing
        End If
        Return b
    End Function

    Private Sub ToolStripMenuItem参照_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem参照.Click
        Dim selectTextBox = SelectedTextBox()
        If Not IsNothing(selectTextBox) Then
            参照(selectTextBox)
        End If

    End Sub

    Private Sub 参照(selectTextBox As TextBox)

        With FolderBrowserDialog1

            ' Dropping the first 7 characters removes the "TextBox" prefix of the control name.
            ' TextBox入力画像フォルダ, for example, shows as 入力画像フォルダ.
            .Description = Mid(selectTextBox.Name, 8) & " を指定して下さい"

            ' The dialog opens at the box's current path. On Cancel the box keeps its text.
            .SelectedPath = selectTextBox.Text
            If .ShowDialog() = DialogResult.OK Then
                selectTextBox.Text = .SelectedPath
                Exit Sub
            End If


        End With
    End Sub

    Private Sub Button対象画像フォルダ_Click(sender As Object, e As EventArgs) Handles Button対象画像フォルダ.Click
        参照(TextBox入力画像フォルダ)
    End Sub

    Private Sub Button参照画像フォルダ_Click(sender As Object, e As EventArgs) Handles Button参照画像フォルダ.Click
        参照(TextBox参照画像フォルダ)
    End Sub

    Private Sub Button保存画像フォルダ_Click(sender As Object, e As EventArgs) Handles Button保存画像フォルダ.Click
        参照(TextBox出力画像フォルダ)
    End Sub
End Class
