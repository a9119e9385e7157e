' Runs a flash-card style viewer. Text files are added to CheckedListBox1 by dialog or by drag and
' drop, and the lines of the checked files are loaded into textline. The lines can be shuffled,
' then are shown a page at a time in a grid of labels. BtnSet_Click must run before paging or
' restyling, because it fills textline, sizes lb to yoko columns by tate rows and resets counter,
' the shared index of the next item to show. Next, the Right key and Timer1 move forward a page,
' Back and the Left key move back, and all of them read and update counter and flaglast. Timer2
' counts elapsed seconds, and the menus save the loaded lines or change the grid's font and
' colors.
Imports System.IO
Imports System.Text
Public Class Form1

    ''' <summary>
    ''' Full paths of the checked files, rebuilt on each Set with exactly filenum entries, in the
    ''' order the files were checked in the list.
    ''' </summary>
    Dim targetfile() As String
    Dim filenum As Integer '選択されたファイルの総数
    ''' <summary>
    ''' Kept index-aligned with CheckedListBox1.Items: every add path appends to both in the same
    ''' order, and Clear empties both, so a checked index k finds its path at FullPaths(k).
    ''' </summary>
    Dim FullPaths As New ArrayList '選択されたファイルのフルパス
    Dim textline() As String '一行づつ読み込んだデータ

    ''' <summary>
    ''' Rows of the grid: n runs over tate and sets each label's Top, while m runs over yoko and
    ''' sets Left, so yoko is the column count.
    ''' </summary>
    Dim tate As Integer '必要なラベル配列の縦
    Dim yoko As Integer '必要なラベル配列の横
    ''' <summary>
    ''' Index of the next textline item to show. After a page is drawn it points one past the last
    ''' item shown, and it never goes beyond the item count.
    ''' </summary>
    Dim counter As Integer 'ラベルの数
    ''' <summary>
    ''' Set leaves this at the last index of textline, not the count. Output loops up to it
    ''' inclusively. It starts at -1, as nothing is loaded before the first Set.
    ''' </summary>
    Dim w As Integer = -1 '読み込んだデータの数
    Dim lb(1, 1) As Label 'ラベルの実数値
    ''' <summary>
    ''' Elapsed seconds for the current set, reset to 0 by Set and raised by Timer2.
    ''' </summary>
    Dim jikan As Integer
    ''' <summary>
    ''' Last index of textline after Set, equal to w then. The total item count shown in Lbitem is
    ''' textlinenum + 1.
    ''' </summary>
    Dim textlinenum As Integer
    ''' <summary>
    ''' Set to 1 when forward paging hits the end, so that the next step back warns once about
    ''' misaligned pages and then clears it.
    ''' </summary>
    Dim flaglast As Integer


    Private Sub BtnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOpen.Click

        ' With errors resumed, a dialog or path problem skips the failing statement instead of
        ' ending the handler.
        On Error Resume Next

        'ファイルを開く
        Dim ofd As New OpenFileDialog()


        ofd.InitialDirectory = Application.StartupPath & "\data"
        ofd.Filter = _
            "テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
        ofd.Title = "Flash Memoryで開くファイルを選択してください"
        ofd.Multiselect = True

        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'ファイルパスの取得
            Dim Fullpath As String
            'ファイル名の取得
            Dim Filename As String
            ' Each chosen path is appended once per pick, so picking the same file twice gives two
            ' list entries with matching FullPaths entries.
            For Each Fullpath In ofd.FileNames()
                FullPaths.Add(Fullpath)
                Filename = Path.GetFileName(Fullpath)
                CheckedListBox1.Items.Add(Filename)
            Next Fullpath
        End If
    End Sub


    ''' <summary>
    ''' Builds a new page grid. It loads the lines of every checked file in list order, shuffles
    ''' them if Random is selected, creates yoko × tate labels in Panel2 and shows the first page.
    ''' Errors are resumed, so a failing statement is skipped rather than aborting the rebuild.
    ''' </summary>
    Private Sub BtnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSet.Click

        On Error Resume Next

        'ラベルの生成サイズの初期化

        'ループ用
        Dim i, k, m, n, q, r As Integer

        'フォームサイズの取得
        Dim lw, lh As Integer


        'データの読み込み

        Dim sortkeys() As Single
        Dim indices() As Integer


        ' Removes the labels of the previous grid, since each Set reparents a fresh set of labels
        ' into this panel. Clear does not dispose them, so they are disposed first.
        For Each old As Label In lb
            If Not IsNothing(old) Then old.Dispose()
        Next
        ' Emptying Panel2 first means only labels from this Set stay on screen.
        SplitContainer2.Panel2.Controls.Clear()
        '文字数取得
        yoko = Convert.ToInt32(NumericUpDown3.Value)
        tate = Convert.ToInt32(NumericUpDown2.Value)
        '配列のリサイズ用
        w = 0
        ' A zero-length array gives UBound -1, so later checks against UBound(textline) see no
        ' items until lines are read.
        ReDim textline(-1)
        ' With nothing checked, filenum is 0, targetfile becomes empty and the read loop does not
        ' run.
        filenum = CheckedListBox1.CheckedIndices.Count

        '必要な数の配列生成
        ReDim targetfile(filenum - 1)



        'データ取得元の設定
        With CheckedListBox1

            For i = 0 To filenum - 1

                'データソースのインデックスを得る
                k = .CheckedIndices(i)

                'データソースのフルパスを取得する
                targetfile(i) = FullPaths(k)

                'StreamReaderを取得する
                Err.Clear()
                ' Files are decoded as Shift-JIS. The output menu writes with code page 932, which
                ' is the same encoding, so saved files load back the same way.
                Dim cReader As New StreamReader(targetfile(i), System.Text.Encoding.GetEncoding("Shift-JIS"))
                ' A file that cannot be opened is reported, and its lines are left out.
                If Err.Number <> 0 Then MsgBox(targetfile(i) + " を開けませんでした")

                'データを読みこむ
                Dim cLine As String = cReader.ReadLine
                While Not IsNothing(cLine)
                    'resize
                    ReDim Preserve textline(w)

                    ' textline was emptied above, so it holds this set's lines alone. If the checked
                    ' files hold no lines, it stays empty.
                    textline(w) = cLine
                    w = w + 1

                    'データがなくなるまで1行ずつデータを取得

                    cLine = cReader.ReadLine
                End While
                'ファイルを閉じる
                cReader.Close()
            Next i

        End With
        'randomの場合はデータのシャッフル
        w = w - 1
        ' After the decrement above, w is the last index. For 3 lines, w is 2, and it is -1 when
        ' nothing was read.
        If (RbtRandom.Checked = True) Then

            Dim tmp2() As String
            ReDim tmp2(w)

            Randomize()
            ReDim sortkeys(w)
            ReDim indices(w)
            For n = 0 To w
                ' Each position gets a random key, and Array.Sort reorders indices along with the
                ' keys. Keys 0.7, 0.2, 0.5 sort to 0.2, 0.5, 0.7, which carries indices 0, 1, 2 to
                ' 1, 2, 0.
                sortkeys(n) = Rnd()
                indices(n) = n

            Next
            Array.Sort(sortkeys, indices)


            ' Copying through tmp2 is needed because writing the permutation straight into
            ' textline would overwrite entries that a later index still has to read.
            For q = 0 To w
                tmp2(q) = textline(indices(q))
            Next q
            For r = 0 To w
                textline(r) = tmp2(r)
            Next r
        End If


        'フォームサイズの取得
        lw = SplitContainer2.Panel2.Width
        lh = SplitContainer2.Panel2.Height
        counter = 0


        ' lb is indexed (column, row), so lb(m, n) sits in column m and row n.
        ReDim lb(yoko - 1, tate - 1)
        For m = 0 To yoko - 1
            For n = 0 To tate - 1

                lb(m, n) = New Label()

                'コントロールにラベルを追加
                Me.Controls.Add(lb(m, n))

                ' Labelの表示位置を設定する
                lb(m, n).Left = CInt(lw / yoko * m)
                lb(m, n).Top = CInt(lh / tate * n)
                '表示位置のためのParentの設定
                lb(m, n).Parent = SplitContainer2.Panel2
                ' Labelのテキストを指定する
                lb(m, n).Text = textline(counter)
                lb(m, n).AutoSize = False
                ' Labelの大きさを指定する
                lb(m, n).Width = CInt(lw / yoko)
                lb(m, n).Height = CInt(lh / tate)
                'anchorの設定
                lb(m, n).Anchor = AnchorStyles.None
                'フォントの設定
                lb(m, n).Font = Me.Lbini.Font
                lb(m, n).ForeColor = Me.Lbini.ForeColor
                'visible
                lb(m, n).Visible = True
                '位置調整
                lb(m, n).TextAlign = ContentAlignment.MiddleLeft
                ' As in Next, counter stops at one past the last index when the grid has more cells
                ' than items.
                If counter <= UBound(textline) Then
                    counter = counter + 1
                End If

            Next n
        Next m

        'Labelの総数取得
        textlinenum = UBound(textline)
        '時間のクリア
        jikan = 0
        Lbtime.Text = CStr(jikan) + "秒"
        ' Shows items shown so far over the total. With 14 items on a 6-cell page, Set leaves this
        ' at 6/14.
        Lbitem.Text = CStr(counter) + "/" + CStr(textlinenum + 1)
    End Sub


    ''' <summary>
    ''' Shows the next page starting at counter. In Auto mode it also starts Timer1, which shows
    ''' later pages on each tick, and Timer2, which runs the clock.
    ''' </summary>
    Private Sub BtnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnNext.Click

        On Error Resume Next

        'ラベルデータの変換
        Dim a, b As Integer

        'autoの時の挙動
        If RbtAuto.Checked = True Then
            BtnBack.Enabled = False
            BtnNext.Enabled = False
            BtnClear.Enabled = False
            BtnSet.Enabled = False
            BtnOpen.Enabled = False
            ' In auto mode the buttons stay disabled until Stop is pressed or Timer1 reaches the
            ' end without repeat. The first tick also waits the chosen interval.
            Timer1.Interval = Convert.ToInt32(NumericUpDown1.Value * 1000)
            Timer1.Enabled = True
            Timer2.Enabled = True

        End If


        ' With repeat checked, running past the last item wraps to 0 and shows the first page
        ' again. Without it, paging stops at the end. For 14 items and 6 cells, the third press
        ' shows items 12 and 13 and leaves counter at 14, so the next press lands here.
        If CheckBox1.Checked = True AndAlso counter > UBound(textline) Then
            'repeat
            counter = 0
        ElseIf counter > textlinenum Then
            MsgBox("最後のアイテムです")
            flaglast = 1
            ' Only the clock is stopped here; in Auto mode Timer1_Tick handles the end on its own.
            Timer2.Stop()
            Lbitem.Text = CStr(textlinenum + 1) + "/" + CStr(textlinenum + 1)
            Exit Sub
        End If

        'ラベルの描画
        For a = 0 To yoko - 1
            For b = 0 To tate - 1
                lb(a, b).Text = textline(counter)
                If counter <= textlinenum Then
                    'noremal
                    counter = counter + 1
                End If
            Next
        Next
        Lbitem.Text = CStr(counter) + "/" + CStr(textlinenum + 1)

    End Sub

    ''' <summary>
    ''' Shows the previous page by moving counter back two pages and then forward one page while
    ''' redrawing.
    ''' </summary>
    Private Sub BtnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBack.Click

        On Error Resume Next

        'ラベルデータの変換
        Dim a, b As Integer


        ' counter minus one page below 1 means the page on screen starts at item 0. For example,
        ' counter 6 with 6 cells gives 0.
        If counter - tate * yoko < 1 Then
            MsgBox("最初のアイテムです")
            Lbitem.Text = "1/" + CStr(textlinenum + 1)
            Exit Sub
        End If

        '最後から戻る時の初回戻った時、順番がおかしくなる（textlinenum + 1＞tate*yoko)
        Dim lastpagenum As Integer
        ' lastpagenum is the item count on the short last page. Example: 14 items on a 6-cell page
        ' leaves 2. When it is nonzero, counter after the last page is not a multiple of the page
        ' size, so stepping back lands off the usual page boundaries.
        lastpagenum = (textlinenum + 1) Mod (yoko * tate)

        If lastpagenum > 0 AndAlso flaglast = 1 Then
            MsgBox("この位置からの戻りは表示位置がずれる可能性があります")
            'もう一度同じ表示が来たらメッセージが出ないようにするフラグ
            flaglast = 0
        End If

        ' The nested loops run once per cell and take 2 each time, so counter drops by twice the
        ' page size. From counter 12 with 6 cells it reaches 0, and redrawing shows items 0 to 5,
        ' leaving counter at 6. From the short last page at counter 14 it reaches 2 and shows
        ' items 2 to 7.
        For a = 0 To yoko - 1
            For b = 0 To tate - 1
                If counter > 0 Then
                    counter = counter - 2
                End If
            Next
        Next


        For a = 0 To yoko - 1
            For b = 0 To tate - 1
                lb(a, b).Text = textline(counter)
                counter = counter + 1
            Next
        Next

        Lbitem.Text = CStr(counter) + "/" + CStr(textlinenum + 1)

    End Sub

    ''' <summary>
    ''' Adds each dropped file to the list and to FullPaths in the same order, keeping the two
    ''' index-aligned.
    ''' </summary>
    Private Sub CheckedListBox1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CheckedListBox1.DragDrop
        '  ドロップされたすべてのファイル名を取得する
        Dim fileName As String()

        On Error Resume Next

        'ドロップされたファイル名を取得
        fileName = DirectCast(e.Data.GetData(DataFormats.FileDrop, False), String())
        For n As Integer = 0 To fileName.Length - 1
            Dim fname As String
            fname = System.IO.Path.GetFileName(fileName(n))
            CheckedListBox1.Items.Add(fname)
            FullPaths.Add(fileName(n))
        Next

    End Sub

    ''' <summary>
    ''' Only file drops get the Copy effect. Any other data gets None, so no drop is accepted for
    ''' it.
    ''' </summary>
    Private Sub CheckedListBox1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles CheckedListBox1.DragEnter
        'コントロール内にドラッグされたとき実行される
        'ドロップされたデータがファイルのときはアイコンを変える
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Empties the file list and FullPaths together, disposes the grid labels and clears the status
    ''' labels. Checked files must be added and Set run again before paging.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click

        On Error Resume Next

        FullPaths.Clear()
        CheckedListBox1.Items().Clear()
        counter = 0
        For Each old As Label In lb
            If Not IsNothing(old) Then old.Dispose()
        Next
        SplitContainer2.Panel2.Controls().Clear()
        Lbtime.Text() = ""
        Lbitem.Text() = ""

    End Sub

    ''' <summary>
    ''' Auto mode shows one page per tick. The interval is reread from NumericUpDown1 in seconds on
    ''' each tick, so 1.5 becomes 1500 ms from the next tick.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next

        'ラベルデータの変換
        Dim a, b As Integer

        Timer1.Interval = Convert.ToInt32(NumericUpDown1.Value * 1000)

        ' textlinenum and UBound(textline) are equal after Set, so this wrap test matches the one
        ' in Next.
        If CheckBox1.Checked = True AndAlso counter > textlinenum Then

            counter = 0

        ElseIf counter > UBound(textline) Then

            ' At the end without repeat, both timers stop and the buttons disabled for Auto mode
            ' are enabled again, as Stop does.
            Timer1.Stop()
            Timer2.Stop()
            flaglast = 1
            MsgBox("最後のアイテムです")
            ' stopした時はすべてのボタンを使えるようにする
            BtnBack.Enabled = True
            BtnNext.Enabled = True
            BtnClear.Enabled = True
            BtnSet.Enabled = True
            BtnOpen.Enabled = True
            Exit Sub
        End If

        'ラベルの描画
        For a = 0 To yoko - 1
            For b = 0 To tate - 1
                lb(a, b).Text = textline(counter)
                If counter <= textlinenum Then
                    'noremal
                    counter = counter + 1
                End If
            Next
        Next
        Lbitem.Text = CStr(counter) + "/" + CStr(textlinenum + 1)

    End Sub

    ''' <summary>
    ''' Saves the loaded items in their current order, shuffled if Random was used, one per line.
    ''' Before any Set, w is -1 and the file is created empty.
    ''' </summary>
    Private Sub OutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OutputToolStripMenuItem.Click

        '保存するファイルを選択する
        Dim sfd As New SaveFileDialog()
        Dim i As Integer
        'デフォルトファイル名
        sfd.FileName = "newfile.txt"
        '初期表示ディレクトリ
        sfd.InitialDirectory = Application.StartupPath + "\output"
        '保存ファイルの選択
        sfd.Filter = "テキストファイル(*.txt)|*.txt|HTMLファイル(*.html;*.htm)|*.html;*.htm"
        sfd.Title = "保存先のファイルを選択してください"
        'すでに存在しているファイル名を指定した場合に上書きし、音で警告
        '存在しないフォルダーが指定されたとき、警告を表示するように
        sfd.RestoreDirectory = True
        sfd.OverwritePrompt = True
        sfd.CheckPathExists = True
        '日本語が使えるように
        '文字コードの指定

        If sfd.ShowDialog() = DialogResult.OK Then
            ' Passing False overwrites an existing file. Code page 932 matches the Shift-JIS
            ' decoding used when reading. Whichever filter is picked, the lines are written as
            ' plain text.
            Dim sw As New StreamWriter(sfd.FileName, False, System.Text.Encoding.GetEncoding(932))
            For i = 0 To w
                sw.WriteLine(textline(i))
            Next
            sw.Close()
        End If



    End Sub

    ''' <summary>
    ''' Applies the chosen font and color to every grid label and to the panel's captions. It also
    ''' stores them in Lbini so the next Set uses them. Before the first Set, yoko is 0 and the
    ''' label loop does not run.
    ''' </summary>
    Private Sub fontFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fontFToolStripMenuItem.Click


        Dim i, k As Integer
        'フォント設定

        Dim fd As New FontDialog()

        'カラーダイアログをユーザーが選択できるに設定
        fd.ShowColor = True

        '選択できるフォントの最小サイズを設定
        fd.MinSize = 8

        '選択できるフォントの最大サイズを設定
        fd.MaxSize = 72

        fd.Font = Me.Lbini.Font
        fd.Color = Me.Lbini.ForeColor

        'ダイアログを表示する
        If fd.ShowDialog() = DialogResult.OK Then

            For i = 0 To yoko - 1
                For k = 0 To tate - 1

                    lb(i, k).Font = fd.Font
                    lb(i, k).ForeColor = fd.Color

                Next k
            Next i


            ' groupbox
            Me.GroupBox1.ForeColor = fd.Color
            Me.GroupBox2.ForeColor = fd.Color
            Me.GroupBox3.ForeColor = fd.Color

            Me.RbtAuto.ForeColor = fd.Color
            Me.RbtManual.ForeColor = fd.Color
            Me.RbtOrdered.ForeColor = fd.Color
            Me.RbtRandom.ForeColor = fd.Color

            Me.Label1.ForeColor = fd.Color
            Me.Label4.ForeColor = fd.Color


            Me.Lbitem.ForeColor = fd.Color
            Me.Lbtime.ForeColor = fd.Color
            Me.Lbini.ForeColor = fd.Color
            Me.Lbini.Font = fd.Font


        End If

    End Sub

    ''' <summary>
    ''' Applies the chosen background color to the grid labels, the split panels, BtnStop and Lbini.
    ''' The dialog starts from Lbini's current background color.
    ''' </summary>
    Private Sub bcSToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bcSToolStripMenuItem.Click

        Dim cd As New ColorDialog()
        Dim i, k As Integer

        cd.Color = Lbini.BackColor

        cd.AllowFullOpen = True
        'ソリッドカラーのみ選択可能かを設定(そのかわり選択して登録できるパターンが狭まるが、コントラストはよくなる)
        cd.SolidColorOnly = False

        '[作成したカラー]にサンプル表示する色を登録する
        cd.CustomColors = New Integer() _
            {51, 102, 153, 204, &H3300, &H3333, _
             &H3366, &H3399, &H33CC, &H6600, _
             &H6633, &H6666, &H6699, &H66CC, _
             &H9900, &H9933}


        If (cd.ShowDialog = DialogResult.OK) Then

            For i = 0 To yoko - 1
                For k = 0 To tate - 1

                    lb(i, k).BackColor = cd.Color

                Next k
            Next i

            '大枠パネルの背景色
            SplitContainer1.Panel1.BackColor = cd.Color
            SplitContainer1.Panel2.BackColor = cd.Color
            SplitContainer2.Panel1.BackColor = cd.Color
            SplitContainer2.Panel2.BackColor = cd.Color
            BtnStop.BackColor = cd.Color
            Lbini.BackColor = cd.Color

        End If
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged



        ' Once the value reaches 1, the step becomes 0.1. Nothing here sets it back, so it stays
        ' 0.1 for values above 1 as well.
        If NumericUpDown1.Value = 1 Then
            NumericUpDown1.Increment = 0.1D
        End If

    End Sub

    ''' <summary>
    ''' Pauses Auto mode without touching counter, so Next or the Right key continues from the
    ''' current page.
    ''' </summary>
    Private Sub BtnStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnStop.Click

        On Error Resume Next

        Timer1.Stop()
        BtnBack.Enabled = True
        BtnNext.Enabled = True
        BtnClear.Enabled = True
        BtnSet.Enabled = True
        BtnOpen.Enabled = True
        Timer2.Stop()


    End Sub

    Private Sub versionVToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles versionVToolStripMenuItem.Click
        ' Shows a message box with program information under its own title.
        MsgBox("version 1.1" + ControlChars.Cr + _
       "(c) Hanako Suzuki 2009" + ControlChars.Cr + _
           "http://author.example/flashmemory.html", , "バージョン情報")
    End Sub

    Private Sub useUToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles useUToolStripMenuItem.Click
        On Error Resume Next
        ' Opens the help page with the system's default handler. Any failure to start it is
        ' ignored.
        System.Diagnostics.Process.Start("http://author.example/flashmemory.html")
    End Sub

    ''' <summary>
    ''' Does the same as BtnOpen_Click, appending to both the file list and FullPaths.
    ''' </summary>
    Private Sub openOToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles openOToolStripMenuItem.Click

        On Error Resume Next

        'ファイルを開く
        Dim ofd As New OpenFileDialog()


        ofd.InitialDirectory = Application.StartupPath & "\data"
        ofd.Filter = _
            "テキストファイル(*.txt)|*.txt|すべてのファイル(*.*)|*.*"
        ofd.Title = "Flash Memoryで開くファイルを選択してください"
        ofd.Multiselect = True

        If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            'ファイルパスの取得
            Dim Fullpath As String
            'ファイル名の取得
            Dim Filename As String
            For Each Fullpath In ofd.FileNames()
                FullPaths.Add(Fullpath)
                Filename = Path.GetFileName(Fullpath)
                CheckedListBox1.Items.Add(Filename)
            Next Fullpath
        End If

    End Sub

    Private Sub closeXToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeXToolStripMenuItem.Click
        Me.Close()
    End Sub



    ''' <summary>
    ''' The label shows jikan before it is raised, so after n ticks it reads n - 1 seconds.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        Lbtime.Text = CStr(jikan) + "秒"
        jikan = jikan + 1

    End Sub

    ''' <summary>
    ''' The Right arrow repeats Next, Auto start included, and the Left arrow repeats Back, both
    ''' sharing counter and flaglast with the buttons.
    ''' </summary>
    Private Sub Form1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Dim i, j, m, n As Integer


        On Error Resume Next

        If e.KeyCode = Keys.Right Then

            'autoの時の挙動
            If RbtAuto.Checked = True Then
                BtnBack.Enabled = False
                BtnNext.Enabled = False
                BtnClear.Enabled = False
                BtnSet.Enabled = False
                BtnOpen.Enabled = False
                Timer1.Interval = Convert.ToInt32(NumericUpDown1.Value * 1000)
                Timer1.Enabled = True
                Timer2.Enabled = True

            End If


            If CheckBox1.Checked = True AndAlso counter > UBound(textline) Then
                'repeat
                counter = 0
            ElseIf counter > textlinenum Then
                MsgBox("最後のアイテムです")
                Timer2.Stop()
                flaglast = 1
                Lbitem.Text = CStr(textlinenum + 1) + "/" + CStr(textlinenum + 1)
                Exit Sub
            End If

            'ラベルの描画
            For i = 0 To yoko - 1
                For j = 0 To tate - 1
                    lb(i, j).Text = textline(counter)
                    If counter <= textlinenum Then
                        'noremal
                        counter = counter + 1
                    End If
                Next
            Next
            Lbitem.Text = CStr(counter) + "/" + CStr(textlinenum + 1)
            Exit Sub
        ElseIf e.KeyCode = Keys.Left Then

            If counter - tate * yoko < 1 Then
                MsgBox("最初のアイテムです")
                Lbitem.Text = "1/" + CStr(textlinenum + 1)
                Exit Sub
            End If

            '最後から戻る時の初回戻った時、順番がおかしくなる（textlinenum + 1＞tate*yoko)
            Dim lastpagenum As Integer
            lastpagenum = (textlinenum + 1) Mod (yoko * tate)

            If lastpagenum > 0 AndAlso flaglast = 1 Then
                MsgBox("この位置からの戻りは表示位置がずれる可能性があります")
                'もう一度同じ表示が来たらメッセージが出ないようにするフラグ
                flaglast = 0
            End If

            For m = 0 To yoko - 1
                For n = 0 To tate - 1
                    If counter > 0 Then
                        counter = counter - 2
                    End If
                Next
            Next

            For m = 0 To yoko - 1
                For n = 0 To tate - 1
                    lb(m, n).Text = textline(counter)
                    counter = counter + 1
                Next
            Next

            Lbitem.Text = CStr(counter) + "/" + CStr(textlinenum + 1)
        End If

    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview lets the form see arrow keys in Form1_KeyUp even when a child control has
        ' focus.
        Me.KeyPreview = True
    End Sub

    ''' <summary>
    ''' The button's caption holds the toggle state. A caption of check all checks every item,
    ''' uncheck clears them, and any other caption does nothing.
    ''' </summary>
    Private Sub BtnCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheck.Click

        Dim i, j As Integer
        'アイテムの数を取得
        Dim num As Integer = CheckedListBox1.Items.Count
        On Error Resume Next

        If BtnCheck.Text = "check all" Then
            For i = 0 To num - 1
                CheckedListBox1.SetItemChecked(i, True)
            Next
            BtnCheck.Text = "uncheck"

        ElseIf BtnCheck.Text = "uncheck" Then
            For j = 0 To num - 1
                CheckedListBox1.SetItemChecked(j, False)
            Next
            BtnCheck.Text = "check all"
        End If

    End Sub
End Class
