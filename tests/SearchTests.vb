''' <summary>
''' Covers Menuメモ追加 and the search window Form検索. Memos are entered by answering the InputBox
''' through answer_InputBox, and a search runs by setting Cmb検索語 and clicking Btn検索. A click on a
''' result row sets ICATer's selection fields and scrolls the hit into view, and each row's kind is
''' read from sub-item 3.
''' </summary>
Public Class SearchTests

    <Fact>
    Sub メモ追加で入力した文がメモとして置かれる()
        Dim f As ICATer = new_ICATer()
        answer_InputBox("発注メモ")
        f.Menuメモ追加.PerformClick()
        Assert.Equal(1, f.n_メモ)
        Assert.True(f.S_メモ(1).b有効)
        Assert.Equal("発注メモ", f.S_メモ(1).cメモ)
        ' An empty answer adds no memo, so the count stays at 1.
        answer_InputBox("")
        f.Menuメモ追加.PerformClick()
        Assert.Equal(1, f.n_メモ)
    End Sub

    ''' <summary>
    ''' Form検索 opened from the menu lists each kind of hit, and a click on a row marks it in the
    ''' main window.
    ''' </summary>
    <Fact>
    Sub 検索の行をクリックすると主画面で印が付く()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "商品", "", "単価")
        add_箱(f, "顧客", "顧客番号", "氏名")
        answer_InputBox("顧客メモ")
        f.Menuメモ追加.PerformClick()
        f.Menu検索.PerformClick()
        Dim fs As Form検索 = 画面.Form検索
        Assert.True(fs.Visible)
        fs.Cmb検索語.Text = "顧客"
        fs.Btn検索.PerformClick()
        Dim kinds As New List(Of String)
        For Each it As ListViewItem In fs.ListV検索.Items
            kinds.Add(it.SubItems(3).Text)
        Next
        ' Five hits are expected in this order, with the memo last.
        Assert.Equal({"Identifier", "Identifier", "エンティティ", "物理エンティティ", "メモ"}, kinds.ToArray())

        fs.ListV検索.Items(0).Selected = True
        raise_Click(fs.ListV検索)
        ' The first hit selects box 2 with side, detail and memo at 0; choosing the memo row then
        ' sets the box back to 0.
        Assert.Equal({2, 0, 0, 0}, {f.i選択箱, f.i選択側, f.i選択細, f.i選択メモ})
        fs.ListV検索.Items(0).Selected = False
        fs.ListV検索.Items(4).Selected = True
        raise_Click(fs.ListV検索)
        Assert.Equal({0, 1}, {f.i選択箱, f.i選択メモ})

        Dim p As New Point(f.S_箱(1).x + 5, f.S_箱(1).y + 5)
        ' Box 1 is dragged to about 1500, 1200 and the scroll is reset, so finding 単価 must scroll
        ' the panel until the box lies fully inside its client area.
        raise_Mouse(f.Picture図, "MouseDown", p)
        raise_Mouse(f.Picture図, "MouseMove", New Point(1505, 1205))
        raise_Mouse(f.Picture図, "MouseUp", New Point(1505, 1205))
        f.Panel図.AutoScrollPosition = Point.Empty
        fs.Cmb検索語.Text = "単価"
        fs.Btn検索.PerformClick()
        fs.ListV検索.Items(0).Selected = True
        raise_Click(fs.ListV検索)
        Assert.Equal({1, 1, 0}, {f.i選択箱, f.i選択側, f.i選択細})
        Dim r As Rectangle = f.get_箱枠(1)
        ' AutoScrollPosition is negative when the panel is scrolled, so adding it moves the box
        ' from picture coordinates to panel coordinates.
        r.Offset(f.Panel図.AutoScrollPosition)
        Assert.True(f.Panel図.ClientRectangle.Contains(r), r.ToString())
    End Sub

    <Fact>
    Sub 完全一致は部分一致を外し履歴は新しい順に重ならない()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "顧客", "", "氏名")
        f.Menu検索.PerformClick()
        Dim fs As Form検索 = 画面.Form検索
        fs.Cmb検索語.Text = "氏"
        fs.Btn検索.PerformClick()
        Assert.Equal(2, fs.ListV検索.Items.Count)
        fs.CkB完全一致.Checked = True
        fs.Cmb検索語.Text = "氏"
        fs.Btn検索.PerformClick()
        ' With 完全一致 checked, 氏 alone finds nothing, while 氏名 still finds two hits.
        Assert.Equal(0, fs.ListV検索.Items.Count)
        fs.Cmb検索語.Text = "氏名"
        fs.Btn検索.PerformClick()
        Assert.Equal(2, fs.ListV検索.Items.Count)
        fs.Cmb検索語.Text = "氏"
        fs.Btn検索.PerformClick()
        ' The history holds each term once, newest first, so searching 氏 again moves it ahead of
        ' 氏名 instead of adding a copy.
        Assert.Equal({"氏", "氏名"}, f.c検索文字)
        Assert.Equal("氏名", fs.Cmb検索語.Items(1))
    End Sub
End Class
