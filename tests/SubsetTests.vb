''' <summary>
''' Runs サブセット on a selected box and checks the child boxes and relations it creates. run_サブセット
''' selects the box with a press and release inside its frame, queues the dialog settings plus OK
''' with on_Shown, and then opens the dialog from the menu. The second run in each test reads back
''' what the dialog shows for a parent that already has subsets.
''' </summary>
Public Class SubsetTests

    ''' <summary>
    ''' Selects box i with a click, then runs サブセット with the dialog set by act.
    ''' </summary>
    Private Sub run_サブセット(ByVal f As ICATer, ByVal i As Integer, ByVal act As Action(Of Formサブセット))
        Dim r As Rectangle = f.get_箱枠(i)
        ' A press and release 3 pixels inside the frame select box i for the menu command.
        raise_Mouse(f.Picture図, "MouseDown", New Point(r.X + 3, r.Y + 3))
        raise_Mouse(f.Picture図, "MouseUp", New Point(r.X + 3, r.Y + 3))
        Dim fs As Formサブセット = 画面.Formサブセット
        on_Shown(fs, Sub()
                         act(fs)
                         fs.BtnOK.PerformClick()
                     End Sub)
        f.Menuサブセット.PerformClick()
    End Sub

    <Fact>
    Sub サブセットはクリップボードの名前で縦に箱を作り関係で結ぶ()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "取引先", "取引先番号", "名称" & vbLf & "区分")
        ' Child names come from the clipboard, one per line; three boxes are chosen but only two
        ' names are given, so the third falls back to the parent's name plus 3.
        Clipboard.SetText("個人" & vbCrLf & "法人" & vbCrLf)
        run_サブセット(f, 1, Sub(fs)
                                   fs.Combo箱数.SelectedIndex = 2
                                   fs.List区分.SelectedIndex = 1
                                   ' The click on List区分 picks 区分 as the basis, which is stored in
                                   ' the parent's c区分根拠.
                                   raise_Click(fs.List区分)
                               End Sub)
        Assert.Equal(4, f.n_箱)
        Assert.Equal("区分", f.S_箱(1).c区分根拠)
        Assert.Equal({"個人", "法人", "取引先3"}, {f.S_箱(2).cBox名, f.S_箱(3).cBox名, f.S_箱(4).cBox名})
        Dim rp As Rectangle = f.get_箱枠(1)
        For i As Integer = 2 To 4
            With f.S_箱(i)
                ' In the vertical layout, all children share one x to the right of the parent and
                ' stack downward without overlapping.
                Assert.True(.x > rp.Right And .x = f.S_箱(2).x)
                If i > 2 Then Assert.True(.y > f.get_箱枠(i - 1).Bottom)
                Assert.Equal(1, .nL)
                ' Each child gets one left detail sharing the parent's identifier attribute, with
                ' i属性区分 1, and no right details.
                Assert.Equal(1, .L_細属性(0).i属性区分)
                Assert.Equal(f.S_箱(1).L_細属性(0).No属性, .L_細属性(0).No属性)
                Assert.Equal(0, .nR)
            End With
            With f.S_関係(i - 1)
                ' Relation i-1 joins parent 1 to child i as type 11, from parent side 0 to child
                ' side 2.
                Assert.Equal({11, 1, i, 0, 2}, {.i種類, .i親, .i子, .i親辺, .i子辺})
            End With
        Next
        Dim Pts() As Long = Nothing, Pts2() As Long = Nothing, nPts As Integer
        Assert.True(f.bget_pr_Pt(3, 1, Pts, Pts2, nPts, True))
        Dim rc As Rectangle = f.get_箱枠(4)
        ' At factor 1, relation 3 ends at the middle of child box 4's left edge.
        Assert.Equal({CLng(rc.X), CLng(rc.Y + rc.Height \ 2)}, {Pts(nPts), Pts2(nPts)})
        ' Type 11 is found for box 1 as parent, but not for box 2, which is only a child.
        Assert.True(f.bexist_箱関係(1, 11))
        Assert.False(f.bexist_箱関係(2, 11))
        Assert.False(f.bexist_箱関係(1, 12))

        ' Run again on the same parent: the locked count and layout stay as last chosen.
        Dim i選択() As Integer = Nothing
        run_サブセット(f, 1, Sub(fs) i選択 = {fs.isb_先, fs.isb_後, fs.isb_箱数, fs.Combo箱数.SelectedIndex})
        ' The second run shows the earlier choices: 0, 2 and 3 in the isb_ fields and index 2 in
        ' the count combo.
        Assert.Equal({0, 2, 3, 2}, i選択)
    End Sub

    <Fact>
    Sub 横型は既定の名前で下に並びプロパティだけの再実行は箱を増やさない()
        Dim f As ICATer = new_ICATer()
        add_箱(f, "取引先", "取引先番号", "名称")
        run_サブセット(f, 1, Sub(fs)
                                   ' Radio下 places the children in a row below the parent, and
                                   ' Radioデフォルト names them after the parent plus 1 and 2.
                                   fs.Radio下.Checked = True
                                   fs.Radioデフォルト.Checked = True
                               End Sub)
        Assert.Equal(3, f.n_箱)
        Assert.Equal({"取引先1", "取引先2"}, {f.S_箱(2).cBox名, f.S_箱(3).cBox名})
        Assert.True(f.S_箱(2).y > f.get_箱枠(1).Bottom And f.S_箱(3).y = f.S_箱(2).y And f.S_箱(3).x > f.get_箱枠(2).Right)
        ' The downward layout joins parent side 3 to child side 1.
        Assert.Equal({3, 1}, {f.S_関係(1).i親辺, f.S_関係(1).i子辺})

        Dim i選択() As Integer = Nothing
        run_サブセット(f, 1, Sub(fs)
                                   i選択 = {fs.isb_先, fs.isb_後, fs.isb_箱数}
                                   ' On a parent that already has subsets, the count combo is
                                   ' locked, so this run changes only properties: 相違 clears b同違 on
                                   ' both relations and the new basis replaces c区分根拠, with no
                                   ' boxes added.
                                   Assert.False(fs.Combo箱数.Enabled)
                                   fs.Radio相違.Checked = True
                                   fs.Text区分根拠.Text = "法人格"
                               End Sub)
        Assert.Equal({3, 1, 2}, i選択)
        Assert.Equal(3, f.n_箱)
        Assert.Equal(2, f.n_関係)
        Assert.Equal("法人格", f.S_箱(1).c区分根拠)
        Assert.False(f.S_関係(1).b同違)
        Assert.False(f.S_関係(2).b同違)
    End Sub
End Class
