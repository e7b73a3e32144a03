''' <summary>
''' Drives ICATer through its menus, property dialogs and double clicks on the drawing, then checks
''' how boxes and their attributes are created, edited, shared and removed. Each test starts from
''' new_ICATer and adds boxes with add_箱. A modal dialog is answered by queuing an on_Shown action
''' before the click that opens it, because the dialog's message loop holds that click until the
''' action closes it. Assertions read the public box, attribute and detail arrays directly; boxes
''' count from 1 and details from 0.
''' </summary>
Public Class 箱属性Tests

    <Fact>
    Sub エンティティ追加で箱が作られ描かれる()
        Dim f As ICATer = new_ICATer()
        ' The attribute text holds one name per line, so two right-side details are expected, and
        ' the identifier becomes the single left-side detail.
        Dim i As Integer = add_箱(f, "顧客", "顧客番号", "氏名" & vbLf & "住所")
        Assert.Equal(1, i)
        With f.S_箱(1)
            Assert.True(.b有効)
            Assert.Equal("顧客", .cBox名)
            Assert.Equal(1, .nL)
            ' A detail holds only an index into the shared S_属性 table, so names are read through
            ' No属性.
            Assert.Equal("顧客番号", f.S_属性(.L_細属性(0).No属性).c属性名)
            Assert.Equal({"氏名", "住所"}, {f.S_属性(.R_細属性(0).No属性).c属性名, f.S_属性(.R_細属性(1).No属性).c属性名})
        End With
        Dim r As Rectangle = f.get_箱枠(1)
        Using bmp As New Bitmap(f.Picture図.Width, f.Picture図.Height)
            f.Picture図.DrawToBitmap(bmp, New Rectangle(Point.Empty, bmp.Size))
            ' A pixel 4 in from the box's top-right corner is sampled, and the test expects the
            ' LightSkyBlue fill there once the picture is drawn to a bitmap.
            Assert.Equal(Color.LightSkyBlue.ToArgb(), bmp.GetPixel(r.Right - 4, r.Y + 4).ToArgb())
        End Using

        ' Cancelling the property dialog on a second add must leave the count at 1, so a cancelled
        ' add keeps no box.
        on_Shown(画面.Formプロパティ, Sub() 画面.Formプロパティ.BtnCANCEL2.PerformClick())
        f.Menuエンティティ追加.PerformClick()
        Assert.Equal(1, f.n_箱)
    End Sub

    <Fact>
    Sub 名前のダブルクリックで箱を編集しCancelでは残さない()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "顧客", "顧客番号", "氏名")
        Dim r As Rectangle = f.get_箱枠(1)
        Dim fp As Formプロパティ = 画面.Formプロパティ
        on_Shown(fp, Sub()
                         fp.Txt名称.Text = "取引先"
                         fp.Textメモ.Text = "電話"
                         fp.Btn反映.PerformClick()
                         fp.BtnOK.PerformClick()
                     End Sub)
        ' A double click 5 pixels inside the top-left corner opens Formプロパティ for box 1; the queued
        ' action edits the box and presses OK.
        raise_Mouse(f.Picture図, "MouseDoubleClick", New Point(r.X + 5, r.Y + 5), 2)
        Assert.Equal("取引先", f.S_箱(1).cBox名)
        ' With 電話 reflected from the memo field, the box now has two right-side details instead of
        ' one.
        Assert.Equal(2, f.S_箱(1).nR)

        on_Shown(fp, Sub()
                         fp.Txt名称.Text = "仕入先"
                         fp.BtnCANCEL2.PerformClick()
                     End Sub)
        raise_Mouse(f.Picture図, "MouseDoubleClick", New Point(r.X + 5, r.Y + 5), 2)
        ' The name typed before Cancel must not reach the box.
        Assert.Equal("取引先", f.S_箱(1).cBox名)
    End Sub

    <Fact>
    Sub 属性のダブルクリックで共有の属性を編集しCancelでは残さない()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "顧客", "", "氏名")
        add_箱(f, "社員", "", "氏名")
        ' Both boxes named the attribute 氏名, so both point to one shared entry, and an edit made
        ' through box 1 must show in box 2.
        Assert.Equal(f.S_箱(1).R_細属性(0).No属性, f.S_箱(2).R_細属性(0).No属性)
        Dim fa As FormアトリビュートL = 画面.FormアトリビュートL
        on_Shown(fa, Sub()
                         fa.Txt名称.Text = "名前"
                         ' The test expects combo index 1 to come back as idドメイン 2 and as the data
                         ' type VARCHAR.
                         fa.Comboサド.SelectedIndex = 1
                         fa.Txtサイズ.Text = "40"
                         fa.BtnOK.PerformClick()
                     End Sub)
        Dim r As Rectangle = f.get_箱枠(1)
        ' A point 5 pixels above box 1's bottom lands on its attribute line, which opens
        ' FormアトリビュートL rather than the property dialog.
        raise_Mouse(f.Picture図, "MouseDoubleClick", New Point(r.X + 5, r.Bottom - 5), 2)
        Dim no As Integer = f.S_箱(2).R_細属性(0).No属性
        Assert.Equal("名前", f.S_属性(no).c属性名)
        Assert.Equal(2, f.S_属性(no).idドメイン)
        Assert.Equal(40, f.S_属性(no).iサイズ)
        ' Besides the shared attribute, box 1's detail is expected to take the type VARCHAR and
        ' the new name as its physical name.
        Assert.Equal("VARCHAR", f.S_箱(1).R_細属性(0).cデータ形式)
        Assert.Equal("名前", f.S_箱(1).R_細属性(0).c物理名称)

        on_Shown(fa, Sub()
                         fa.Txt名称.Text = "氏名"
                         fa.Txtサイズ.Text = "99"
                         fa.BtnCANCEL.PerformClick()
                     End Sub)
        raise_Mouse(f.Picture図, "MouseDoubleClick", New Point(r.X + 5, r.Bottom - 5), 2)
        ' After Cancel, the shared attribute keeps the name and size from the last OK.
        Assert.Equal("名前", f.S_属性(no).c属性名)
        Assert.Equal(40, f.S_属性(no).iサイズ)

        ' The last showing ended with equal names; a detail whose physical name differs keeps it.
        f.S_箱(1).R_細属性(0).c物理名称 = "NAME"
        on_Shown(fa, Sub()
                         fa.Txt備考.Text = "備考"
                         fa.BtnOK.PerformClick()
                     End Sub)
        raise_Mouse(f.Picture図, "MouseDoubleClick", New Point(r.X + 5, r.Bottom - 5), 2)
        Assert.Equal("NAME", f.S_箱(1).R_細属性(0).c物理名称)
    End Sub

    <Fact>
    Sub create_属性は名前で共有し開始日終了日は別にする()
        Dim f As ICATer = new_ICATer()
        Dim d() As ICATer.S細属性 = Nothing, n As Integer, ix1, ix2, ix3, ix4 As Integer
        ' The two 氏名 calls are expected to reuse one attribute, while the two c_開日 calls, which
        ' pass True as the last argument, each get their own.
        f.create_属性(n, d, "氏名", 2, 32, 0, False, ix1, 0, False)
        f.create_属性(n, d, "氏名", 2, 32, 0, False, ix2, 0, False)
        f.create_属性(n, d, ICATer.c_開日, 2, 32, 0, False, ix3, 0, True)
        f.create_属性(n, d, ICATer.c_開日, 2, 32, 0, False, ix4, 0, True)
        ' There are four details but three attributes: one shared by both 氏名 details, and one for
        ' each c_開日 detail.
        Assert.Equal(4, n)
        Assert.Equal(ix1, ix2)
        Assert.NotEqual(ix3, ix4)
        Assert.Equal(ix4, d(3).No属性)
        Assert.Equal(3, f.n_属性)
    End Sub

    <Fact>
    Sub delete_細属性は両側のユニーク位置の隙間を詰める()
        Dim f As ICATer = new_ICATer()
        Dim b As New ICATer.S箱, ix As Integer
        ' Unique positions are numbered across both sides: 3 on the left detail, and 1 and 2 on
        ' the right.
        f.create_属性(b.nL, b.L_細属性, "番号", 0, 32, 3, True, ix, 0, False)
        f.create_属性(b.nR, b.R_細属性, "氏名", 2, 32, 1, False, ix, 0, False)
        f.create_属性(b.nR, b.R_細属性, "住所", 2, 32, 2, False, ix, 0, False)
        ' Deleting the right detail at position 1 shifts every higher position down by one on both
        ' sides, so 2 becomes 1 and 3 becomes 2.
        f.delete_細属性(b.R_細属性, b.nR, 0, b)
        Assert.Equal(1, b.nR)
        Assert.Equal(1, b.R_細属性(0).iUix)
        Assert.Equal(2, b.L_細属性(0).iUix)
    End Sub

    <Fact>
    Sub ユニーク位置はチェックで末尾に付き外すと詰まる()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "顧客", "番号", "氏名" & vbCrLf & "住所")
        Dim fp As Formプロパティ = 画面.Formプロパティ
        ' The checks go R0, R1, L0, then R0 is unchecked. Positions 1, 2 and 3 are handed out in
        ' that order, and removing 1 closes the gap, leaving R0 at 0, R1 at 1 and L0 at 2.
        on_Shown(fp, Sub()
                         fp.ListV_R.Items(0).Checked = True
                         fp.ListV_R.Items(1).Checked = True
                         fp.ListV_L.Items(0).Checked = True
                         fp.ListV_R.Items(0).Checked = False
                         fp.BtnOK.PerformClick()
                     End Sub)
        Dim r As Rectangle = f.get_箱枠(1)
        ' The queued action runs only after this double click opens the dialog.
        raise_Mouse(f.Picture図, "MouseDoubleClick", New Point(r.X + 5, r.Y + 5), 2)
        With f.S_箱(1)
            Assert.Equal({0, 1, 2}, {.R_細属性(0).iUix, .R_細属性(1).iUix, .L_細属性(0).iUix})
        End With
    End Sub

    <Fact>
    Sub アトリビュートはCRLFでもLFでも行ごとに分かれる()
        Dim f As ICATer = new_ICATer()
        ' Mixed CRLF and LF endings plus a trailing LF must give three names, with no empty fourth
        ' line.
        add_箱(f, "顧客", "", "A" & vbCrLf & "B" & vbLf & "C" & vbLf)
        With f.S_箱(1)
            Assert.Equal(3, .nR)
            Assert.Equal("ABC", f.S_属性(.R_細属性(0).No属性).c属性名 & f.S_属性(.R_細属性(1).No属性).c属性名 & f.S_属性(.R_細属性(2).No属性).c属性名)
        End With
    End Sub
End Class
