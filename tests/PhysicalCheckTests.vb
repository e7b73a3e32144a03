''' <summary>
''' Tests the physical-name check, both through the Menu物理チェック result list and by calling bchk_物理
''' directly. Before each re-check, the names that should pass are set by hand on the public arrays,
''' so every test controls exactly which names are wrong.
''' </summary>
Public Class PhysicalCheckTests

    <Fact>
    Sub 物理チェックは誤った名前を一覧し直すと再チェックで閉じる()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "顧客", "顧客番号", "Name" & vbLf & "Tel No")
        add_箱(f, "ITEM", "", "PRICE")
        f.Menu物理チェック.PerformClick()
        Dim fc As Form物理チェック一覧 = 画面.Form物理チェック一覧
        Assert.True(fc.Visible)
        Dim rows As New List(Of String)
        For Each it As ListViewItem In fc.ListV検索.Items
            rows.Add(it.Text & "," & it.SubItems(2).Text & "," & it.SubItems(4).Text)
        Next
        ' Only 顧客, 顧客番号 and Tel No are listed; ITEM, PRICE and Name are not.
        Assert.Equal({"顧客,0,1", "顧客番号,1,1", "Tel No,2,1"}, rows.ToArray())
        fc.ListV検索.Items(2).Selected = True
        raise_Click(fc.ListV検索)
        ' Clicking the third row, Tel No, selects box 1, side 1, detail 1 in the main window.
        Assert.Equal({1, 1, 1}, {f.i選択箱, f.i選択側, f.i選択細})

        f.S_箱(1).c表箱名 = "CUSTOMER"
        f.S_箱(1).L_細属性(0).c物理名称 = "CUSTOMER_NO"
        f.S_箱(1).R_細属性(1).c物理名称 = "TEL_NO"
        ' The OK answer is queued before the re-check in case it shows a modal box; once every
        ' name passes, the list window closes.
        answer_InputBox()
        fc.Button再確認.PerformClick()
        Assert.False(fc.Visible)
    End Sub

    <Fact>
    Sub 誤りの種類と重複を見つけ非実装の箱は見ない()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "A", "ID", "X" & vbLf & "Y" & vbLf & "Z" & vbLf & "W")
        add_箱(f, "B", "ID", "V")
        add_箱(f, "C", "", "ok")
        With f.S_箱(1)
            .c表箱名 = "DUP"
            .R_細属性(0).c物理名称 = ""
            .R_細属性(1).c物理名称 = "1ST"
            .R_細属性(2).c物理名称 = "ID"
            .R_細属性(3).c物理名称 = "_ok_9"
        End With
        f.S_箱(2).c表箱名 = "DUP"
        f.S_箱(3).c表箱名 = "DUP"
        f.S_箱(3).R_細属性(0).c物理名称 = "名前"
        f.S_箱(3).b実装区分 = False
        Dim iNG箱() As Integer = Nothing, iNG選項(,) As Integer = Nothing
        ' Box 3 is marked not implemented, so its duplicate DUP and its name 名前 are not counted.
        Assert.False(f.bchk_物理(iNG箱, iNG選項))
        ' The first element is the count, followed by the bad boxes 1 and 2, which share DUP.
        Assert.Equal({2, 1, 2}, iNG箱)
        Dim cols As New List(Of String)
        ' Element (0, 0) is the count, and column i holds a box, a side and a detail. So 100 is
        ' box 1 at side 0, and right details 0 to 2 ('', '1ST', 'ID') fail while '_ok_9' passes.
        For i As Integer = 1 To iNG選項(0, 0)
            cols.Add(iNG選項(0, i) & iNG選項(1, i) & iNG選項(2, i))
        Next
        Assert.Equal({"100", "110", "111", "112"}, cols.ToArray())

        ' Once the duplicate and the three bad names are replaced, the check passes, even though
        ' box 3 still holds 名前.
        f.S_箱(1).c表箱名 = "A"
        f.S_箱(1).R_細属性(0).c物理名称 = "X"
        f.S_箱(1).R_細属性(1).c物理名称 = "Y"
        f.S_箱(1).R_細属性(2).c物理名称 = "Z"
        Assert.True(f.bchk_物理(iNG箱, iNG選項))
    End Sub
End Class
