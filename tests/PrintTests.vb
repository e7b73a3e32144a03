Imports System.Drawing.Printing

''' <summary>
''' Prints and previews a two-box diagram through Menu印刷 and Form印刷, capturing the pages with a
''' PreviewPrintController, and checks the tile map that decides which pages come out. new_図 moves
''' box 2 to 1000, 1200, so at scale 1 the diagram spans tiles (0,0) to (1,1). b_map印刷 holds one
''' flag per tile, and b箱あり finds a box on a page image by its fill colour.
''' </summary>
Public Class PrintTests

    Private Function new_図(ByVal f As ICATer) As ICATer
        add_箱(f, "取引先", "取引先番号", "名称")
        add_箱(f, "商品", "", "単価")
        f.S_箱(2).x = 1000
        f.S_箱(2).y = 1200
        Return f
    End Function

    ''' <summary>
    ''' True when the page image shows box i's fill where tile (row, col) puts it at 100%.
    ''' </summary>
    Private Function b箱あり(ByVal f As ICATer, ByVal pg As PreviewPageInfo, ByVal i As Integer, ByVal row As Integer, ByVal col As Integer) As Boolean
        Dim r As Rectangle = f.get_箱枠(i)
        Using bmp As New Bitmap(pg.Image)
            ' The page image is offset by 50 pixels, and each tile's origin is subtracted using
            ' iget_iサイズ(0) and (1) as the tile width and height. For box 2 on tile (1,1), x is 50
            ' + r.Right - 4 minus one tile width.
            Dim x As Integer = 50 + r.Right - 4 - col * f.iget_iサイズ(0), y As Integer = 50 + r.Y + 4 - row * f.iget_iサイズ(1)
            ' A point outside the page counts as no box, and AndAlso keeps GetPixel from being
            ' called for it.
            Return x >= 0 And y >= 0 And x < bmp.Width And y < bmp.Height AndAlso bmp.GetPixel(x, y).ToArgb() = Color.LightSkyBlue.ToArgb()
        End Using
    End Function

    <Fact>
    Sub 印刷は印の付いたタイルを行の順に一頁ずつ出す()
        Dim f As ICATer = new_図(new_ICATer())
        Dim pc As New PreviewPrintController()
        f.PrintDocument1.PrintController = pc
        Dim fp As Form印刷 = 画面.Form印刷
        on_Shown(fp, Sub()
                         ' With tile (0,1) cleared, three tiles print in row order: page 1 is
                         ' (0,0), page 2 is (1,0) and page 3 is (1,1), which shows box 2.
                         f.b_map印刷(0, 1) = False
                         fp.BtnOK.PerformClick()
                     End Sub)
        f.Menu印刷.PerformClick()
        Dim pages() As PreviewPageInfo = pc.GetPreviewPageInfo()
        Assert.Equal(3, pages.Length)
        Assert.True(b箱あり(f, pages(0), 1, 0, 0))
        Assert.False(b箱あり(f, pages(1), 2, 1, 1))
        Assert.True(b箱あり(f, pages(2), 2, 1, 1))

        on_Shown(fp, Sub()
                         fp.RBtn_全解除.Checked = True
                         fp.BtnOK.PerformClick()
                     End Sub)
        f.Menu印刷.PerformClick()
        Assert.Equal(3, pc.GetPreviewPageInfo().Length)

        on_Shown(fp, Sub()
                         ' Tile (0,1) is cleared after 全選択 is checked, yet four pages come out, so
                         ' the radio choice wins when OK is pressed.
                         fp.RBtn_全選択.Checked = True
                         fp.RBtn_PDF.Checked = True
                         f.b_map印刷(0, 1) = False
                         fp.BtnOK.PerformClick()
                     End Sub)
        f.Menu印刷.PerformClick()
        Assert.Equal(4, pc.GetPreviewPageInfo().Length)
        Assert.Contains("PDF", f.PrintDocument1.PrinterSettings.PrinterName)

        Dim n頁 As Integer = 0
        ' The preview draws its pages through PrintPage, so counting the handler's calls gives the
        ' page total.
        AddHandler f.PrintDocument1.PrintPage, Sub() n頁 += 1
        on_Shown(fp, Sub()
                         fp.RBtn_全選択.Checked = True
                         f.b_map印刷(1, 0) = False
                         fp.Btnプレビュー.PerformClick()
                     End Sub)
        ' Each queued action waits on Application.Idle for its own form to become visible, so this
        ' one runs only after Btnプレビュー opens the preview.
        on_Shown(f.PrintPreviewDialog1, Sub()
                                            f.PrintPreviewDialog1.PrintPreviewControl.Refresh()
                                            f.PrintPreviewDialog1.Close()
                                        End Sub)
        f.Menu印刷.PerformClick()
        ' All four tiles are selected except (1,0), which gives three pages.
        Assert.Equal(3, n頁)

        on_Shown(fp, Sub()
                         f.b_map印刷(1, 0) = False
                         fp.BtnOK.PerformClick()
                     End Sub)
        f.Menu印刷.PerformClick()
        ' Tile (1,0) is cleared again without 全選択, so three pages print.
        Assert.Equal(3, pc.GetPreviewPageInfo().Length)
    End Sub

    <Fact>
    Sub 印刷範囲は図の広がりと倍率でタイルを決める()
        Dim f As ICATer = new_図(new_ICATer())
        ' At scale 1 the map needs rows and columns 0 to 1, and the tiles holding boxes are
        ' flagged; at 0.5 the whole diagram fits one tile, and the map shrinks to one column.
        f.S_印刷.Pfacter = 1
        f.get_印刷範囲()
        Assert.Equal({1, 1}, {f.map_行, f.map_列})
        Assert.True(f.b_map印刷(1, 1) And f.b_map印刷(0, 1))
        f.S_印刷.Pfacter = 0.5
        f.get_印刷範囲()
        Assert.Equal({0, 0}, {f.map_行, f.map_列})
        Assert.Equal(0, UBound(f.b_map印刷, 2))
    End Sub

    <Fact>
    Sub 印刷地図の箱と線は倍率を掛け空きには偽を返す()
        Dim f As ICATer = new_図(new_ICATer())
        Dim x1, y1 As Long, wd, ht As Integer
        Dim r As Rectangle = f.get_箱枠(2)
        ' Box 2's position and size are scaled by the factor, so 1000 and 1200 at 0.5 give 500 and
        ' 600.
        Assert.True(f.bget_pr_箱(2, 0.5, x1, y1, wd, ht))
        Assert.Equal({500L, 600L, CLng(r.Width * 0.5), CLng(r.Height * 0.5)}, {x1, y1, CLng(wd), CLng(ht)})
        ' Index 0, an index past n_箱 and a disabled box each return False.
        Assert.False(f.bget_pr_箱(0, 1, x1, y1, wd, ht))
        Assert.False(f.bget_pr_箱(3, 1, x1, y1, wd, ht))
        f.S_箱(2).b有効 = False
        Assert.False(f.bget_pr_箱(2, 1, x1, y1, wd, ht))

        f.S_箱(2).b有効 = True
        f.n_関係 = 1
        ReDim f.S_関係(1)
        f.S_関係(1) = New ICATer.S関係 With {.i種類 = 11, .i親 = 1, .i子 = 2, .i親辺 = 3, .i子辺 = 2, .b有効 = True}
        Dim Pts() As Long = Nothing, Pts2() As Long = Nothing, nPts As Integer
        Assert.True(f.bget_pr_Pt(1, 2, Pts, Pts2, nPts, False))
        Dim rp As Rectangle = f.get_箱枠(1)
        ' At factor 2, the line starts at the middle of box 1's bottom edge and ends at box 2's
        ' vertical middle, with every coordinate doubled.
        Assert.Equal({1, CInt((rp.X + rp.Width \ 2) * 2), CInt(rp.Bottom * 2), CInt(r.Y + r.Height \ 2) * 2},
                     {nPts, CInt(Pts(0)), CInt(Pts2(0)), CInt(Pts2(1))})
        Assert.True(f.bget_pr_Pt(1, 2, Pts, Pts2, nPts, True))
        ' With the last argument True, the end point moves onto box 2's left edge.
        Assert.Equal({1, r.X * 2, CInt(r.Y + r.Height \ 2) * 2}, {nPts, CInt(Pts(1)), CInt(Pts2(1))})
        ' Relation 0, and relation 2 past n_関係, both return False.
        Assert.False(f.bget_pr_Pt(0, 1, Pts, Pts2, nPts, False))
        Assert.False(f.bget_pr_Pt(2, 1, Pts, Pts2, nPts, False))
    End Sub
End Class
