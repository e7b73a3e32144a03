''' <summary>
''' The main window. It holds the model that the dialogs read and edit through its default instance,
''' and draws it as a diagram of boxes, relation lines and memos.
''' </summary>
Public Class ICATer

    ''' <summary>
    ''' One attribute of one box. i属性区分 is 0 for an identifier, 1 reused, 2 attribute; i拡張属性 is 32
    ''' general, 33 derived, 34 copied; iUix is the unique-index position, 0 for none.
    ''' </summary>
    Public Structure S細属性
        Public No属性 As Integer
        Public i属性区分 As Integer
        Public i拡張属性 As Integer
        Public iUix As Integer
        Public c物理名称 As String
        Public c前提 As String
        Public cロック As String
        Public c計算式 As String
        Public cデータ形式 As String
        Public bNotNull As Boolean
    End Structure

    ''' <summary>
    ''' One box (entity). L_細属性 holds the identifier side and R_細属性 the attribute side; x, y is its
    ''' place on the diagram.
    ''' </summary>
    Public Structure S箱
        Public cBox名 As String
        Public c表箱名 As String
        Public c備考 As String
        Public c区分根拠 As String
        Public iタイプ As Integer
        Public b実装区分 As Boolean
        Public b中心 As Boolean
        Public b有効 As Boolean
        Public nL As Integer
        Public L_細属性() As S細属性
        Public nR As Integer
        Public R_細属性() As S細属性
        Public x As Integer
        Public y As Integer
    End Structure

    ''' <summary>
    ''' An attribute master, shared by every detail that has its name.
    ''' </summary>
    Public Structure S属性
        Public c属性名 As String
        Public c備考 As String
        Public iサイズ As Integer
        Public i少数桁 As Integer
        Public idドメイン As Integer
        Public b有効 As Boolean
    End Structure

    Public Structure Sメモ
        Public cメモ As String
        Public b有効 As Boolean
        Public x As Integer
        Public y As Integer
    End Structure

    ''' <summary>
    ''' A relation from box i親 to box i子 (i種類 11: subset). The sides are 0 right, 1 top, 2 left,
    ''' 3 bottom.
    ''' </summary>
    Public Structure S関係
        Public i種類 As Integer
        Public i親 As Integer
        Public i子 As Integer
        Public i親辺 As Integer
        Public i子辺 As Integer
        Public b同違 As Boolean
        Public b上下 As Boolean
        Public b有効 As Boolean
    End Structure

    Public Structure S印刷
        Public i印刷倍率 As Integer
        Public Pfacter As Single
        Public b白黒 As Boolean
    End Structure

    ' Every list is used from index 1 to its count; slot 0 stays unused, so the dialogs' loops from 0
    ' to the count reach only slots that exist.
    Public S_箱(0) As S箱
    Public n_箱 As Integer
    Public S_属性(0) As S属性
    Public n_属性 As Integer
    Public S_メモ(0) As Sメモ
    Public n_メモ As Integer
    Public S_関係(0) As S関係
    Public n_関係 As Integer

    Public c検索文字() As String = {}

    Public Const c_ID As String = "アイデンティファイア追加"
    Public Const c_開日 As String = "開始日"
    Public Const c_終日 As String = "終了日"

    ' The domain combo lists cDD_Sドメイン記号. Row 0 of iDD_Sドメイン記号 is the domain id and row 1 the
    ' index into cDD_形式. Entries 0, 1, 2 and 4 take a size, 5 a size and decimals; 3 is the date.
    Public cDD_Sドメイン記号() As String = {"文字", "可変文字", "漢字", "日付", "可変漢字", "数値", "整数", "日時"}
    Public iDD_Sドメイン記号(,) As Integer = {{1, 2, 3, 4, 5, 6, 7, 8}, {0, 1, 2, 3, 4, 5, 6, 7}}
    Public cDD_形式() As String = {"CHAR", "VARCHAR", "NCHAR", "DATE", "NVARCHAR", "DECIMAL", "INTEGER", "TIMESTAMP"}

    Public S_印刷 As S印刷 = New S印刷 With {.i印刷倍率 = 100, .Pfacter = 1}
    Public b_PDF印刷 As Boolean
    Public b_map印刷(0, 0) As Boolean
    Public map_行 As Integer
    Public map_列 As Integer

    Const c_行高 As Integer = 16
    ' A page is A4 with half-inch margins; one diagram pixel prints as 1/100 inch at 100%.
    Const c_頁幅 As Integer = 727
    Const c_頁高 As Integer = 1069

    Friend i選択箱 As Integer
    Friend i選択側 As Integer
    Friend i選択細 As Integer = -1
    Friend i選択メモ As Integer
    Dim i移動箱 As Integer
    Dim p移動 As Point
    Dim pr_頁 As New List(Of Point)
    Dim pr_ix As Integer

    Public Sub copy_箱(ByVal src As S箱, ByRef dst As S箱)
        dst = src
        If src.L_細属性 IsNot Nothing Then dst.L_細属性 = src.L_細属性.Clone()
        If src.R_細属性 IsNot Nothing Then dst.R_細属性 = src.R_細属性.Clone()
    End Sub

    Public Sub Copy_細属性(ByVal src As S細属性, ByRef dst As S細属性)
        dst = src
    End Sub

    ''' <summary>
    ''' Appends a detail at index n and adds 1 to n. It shares the valid master named c名, or a new
    ''' master when there is none or b新規 is set; ix returns the master's index.
    ''' </summary>
    Public Sub create_属性(ByRef n As Integer, ByRef 細属性() As S細属性, ByVal c名 As String, ByVal i属性区分 As Integer, ByVal i拡張属性 As Integer, ByVal iUix As Integer, ByVal bキー As Boolean, ByRef ix As Integer, ByVal iタイプ As Integer, ByVal b新規 As Boolean)
        ix = 0
        If Not b新規 Then
            For i As Integer = 1 To n_属性
                If S_属性(i).b有効 And S_属性(i).c属性名 = c名 Then
                    ix = i
                    Exit For
                End If
            Next
        End If
        If ix = 0 Then
            n_属性 = n_属性 + 1
            ReDim Preserve S_属性(n_属性)
            S_属性(n_属性) = New S属性 With {.c属性名 = c名, .c備考 = "", .b有効 = True}
            ix = n_属性
        End If
        If 細属性 Is Nothing OrElse 細属性.Length <= n Then ReDim Preserve 細属性(n)
        細属性(n) = New S細属性 With {.No属性 = ix, .i属性区分 = i属性区分, .i拡張属性 = i拡張属性, .iUix = iUix,
            .c物理名称 = c名, .c前提 = "", .cロック = "", .c計算式 = "", .cデータ形式 = "", .bNotNull = Not bキー}
        n = n + 1
    End Sub

    ''' <summary>
    ''' Removes detail index; later ones move up. A unique-index position it held is closed up in
    ''' both lists of box, so positions stay 1..k.
    ''' </summary>
    Public Sub delete_細属性(ByRef 細属性() As S細属性, ByRef n As Integer, ByVal index As Integer, ByRef box As S箱)
        Dim iUix As Integer = 細属性(index).iUix
        For i As Integer = index To n - 2
            細属性(i) = 細属性(i + 1)
        Next
        n = n - 1
        If iUix > 0 Then
            For i As Integer = 0 To box.nL - 1
                If box.L_細属性(i).iUix > iUix Then box.L_細属性(i).iUix -= 1
            Next
            For i As Integer = 0 To box.nR - 1
                If box.R_細属性(i).iUix > iUix Then box.R_細属性(i).iUix -= 1
            Next
        End If
    End Sub

    Public Function iget_ドメイン形式ix(ByVal cデータ形式 As String) As Integer
        For i As Integer = 0 To UBound(cDD_Sドメイン記号)
            If cDD_形式(iDD_Sドメイン記号(1, i)) = cデータ形式 Then Return i
        Next
        Return 0
    End Function

    Public Function iget_ドメインidix(ByVal id As Integer) As Integer
        For i As Integer = 0 To UBound(cDD_Sドメイン記号)
            If iDD_Sドメイン記号(0, i) = id Then Return i
        Next
        Return 0
    End Function

    Private Function new_箱() As S箱
        Return New S箱 With {.cBox名 = "", .c表箱名 = "", .c備考 = "", .c区分根拠 = "", .b実装区分 = True}
    End Function

    ' ---- drawing ----

    ''' <summary>
    ''' Top of a row of box i: side -1 the name, 0 the L details, 1 the R details below the rule.
    ''' </summary>
    Private Function iget_行Y(ByVal i As Integer, ByVal side As Integer, ByVal k As Integer) As Integer
        With S_箱(i)
            If side < 0 Then Return .y
            If side = 0 Then Return .y + c_行高 * (1 + k)
            Return .y + c_行高 * (1 + Math.Max(.nL, 1)) + 4 + c_行高 * k
        End With
    End Function

    Private Function cget_細名(ByVal d As S細属性) As String
        Return S_属性(d.No属性).c属性名
    End Function

    Public Function get_箱枠(ByVal i As Integer) As Rectangle
        With S_箱(i)
            Dim wd As Integer = TextRenderer.MeasureText(.cBox名, Font).Width
            For k As Integer = 0 To .nL - 1
                wd = Math.Max(wd, TextRenderer.MeasureText(cget_細名(.L_細属性(k)), Font).Width)
            Next
            For k As Integer = 0 To .nR - 1
                wd = Math.Max(wd, TextRenderer.MeasureText(cget_細名(.R_細属性(k)), Font).Width)
            Next
            Return New Rectangle(.x, .y, Math.Max(wd + 12, 100), iget_行Y(i, 1, Math.Max(.nR, 1)) - .y)
        End With
    End Function

    Private Function get_メモ枠(ByVal i As Integer) As Rectangle
        Dim sz As Size = TextRenderer.MeasureText(S_メモ(i).cメモ, Font)
        Return New Rectangle(S_メモ(i).x, S_メモ(i).y, sz.Width + 12, sz.Height + 8)
    End Function

    Private Function get_色(ByVal iタイプ As Integer) As Color
        Select Case iタイプ
            Case 1 : Return Color.LightPink
            Case 13 : Return Color.PaleTurquoise
            Case 14 : Return Color.Plum
            Case 15 : Return Color.PaleGreen
            Case 16 : Return Color.Silver
            Case 17 : Return Color.Khaki
            Case Else : Return Color.LightSkyBlue
        End Select
    End Function

    ''' <summary>
    ''' Draws the diagram in diagram coordinates. b選択 draws the marks of the selection; b白黒 draws
    ''' black on white.
    ''' </summary>
    Private Sub draw_図(ByVal g As Graphics, ByVal b白黒 As Boolean, ByVal b選択 As Boolean)
        Dim Pts() As Long = Nothing, Pts2() As Long = Nothing, nPts As Integer
        Dim fnt As New Font(Font, FontStyle.Bold)
        Dim pn選択 As New Pen(Color.Red, 3)
        For i As Integer = 1 To n_関係
            For Each b As Boolean In {False, True}
                If bget_pr_Pt(i, 1, Pts, Pts2, nPts, b) Then
                    For k As Integer = 1 To nPts
                        g.DrawLine(Pens.Black, Pts(k - 1), Pts2(k - 1), Pts(k), Pts2(k))
                    Next
                End If
            Next
        Next
        For i As Integer = 1 To n_箱
            If S_箱(i).b有効 Then
                Dim r As Rectangle = get_箱枠(i)
                With S_箱(i)
                    Using br As New SolidBrush(If(b白黒, Color.White, get_色(.iタイプ)))
                        g.FillRectangle(br, r)
                    End Using
                    If b選択 And i = i選択箱 And i選択細 >= 0 Then
                        g.FillRectangle(Brushes.Yellow, r.X, iget_行Y(i, i選択側, i選択細), r.Width, c_行高)
                    End If
                    g.DrawString(.cBox名, fnt, Brushes.Black, r.X + 4, r.Y + 1)
                    g.DrawLine(Pens.Black, r.X, r.Y + c_行高, r.Right, r.Y + c_行高)
                    For k As Integer = 0 To .nL - 1
                        g.DrawString(cget_細名(.L_細属性(k)), Font, Brushes.Black, r.X + 4, iget_行Y(i, 0, k) + 1)
                    Next
                    g.DrawLine(Pens.Black, r.X, iget_行Y(i, 1, 0) - 2, r.Right, iget_行Y(i, 1, 0) - 2)
                    For k As Integer = 0 To .nR - 1
                        g.DrawString(cget_細名(.R_細属性(k)), Font, Brushes.Black, r.X + 4, iget_行Y(i, 1, k) + 1)
                    Next
                End With
                g.DrawRectangle(If(b選択 And i = i選択箱, pn選択, Pens.Black), r)
            End If
        Next
        For i As Integer = 1 To n_メモ
            If S_メモ(i).b有効 Then
                Dim r As Rectangle = get_メモ枠(i)
                g.FillRectangle(If(b白黒, Brushes.White, Brushes.LightYellow), r)
                g.DrawRectangle(If(b選択 And i = i選択メモ, pn選択, Pens.Gray), r)
                g.DrawString(S_メモ(i).cメモ, Font, Brushes.Black, r.X + 6, r.Y + 4)
            End If
        Next
        fnt.Dispose()
        pn選択.Dispose()
    End Sub

    Private Sub Picture図_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Picture図.Paint
        draw_図(e.Graphics, False, True)
    End Sub

    ''' <summary>
    ''' The frames of every valid box and memo.
    ''' </summary>
    Private Function get_枠一覧() As List(Of Rectangle)
        Dim c As New List(Of Rectangle)
        For i As Integer = 1 To n_箱
            If S_箱(i).b有効 Then c.Add(get_箱枠(i))
        Next
        For i As Integer = 1 To n_メモ
            If S_メモ(i).b有効 Then c.Add(get_メモ枠(i))
        Next
        Return c
    End Function

    ''' <summary>
    ''' The extent of every valid box and memo, right and bottom.
    ''' </summary>
    Private Function get_図範囲() As Point
        Dim r As Rectangle = Rectangle.Empty
        For Each w As Rectangle In get_枠一覧()
            r = Rectangle.Union(r, w)
        Next
        Return New Point(r.Right, r.Bottom)
    End Function

    Private Sub redraw_図()
        Dim p As Point = get_図範囲()
        Picture図.Size = New Size(Math.Max(p.X + 300, 1200), Math.Max(p.Y + 300, 900))
        Picture図.Invalidate()
    End Sub

    ''' <summary>
    ''' The first place on a grid, left to right and top down, where a thing of size sz stands 20
    ''' pixels clear of every box and memo.
    ''' </summary>
    Private Function get_空き位置(ByVal sz As Size) As Point
        Dim 枠 As List(Of Rectangle) = get_枠一覧()
        Dim y As Integer = 20
        Do
            For x As Integer = 20 To 820 Step 200
                Dim r As New Rectangle(x - 20, y - 20, sz.Width + 40, sz.Height + 40)
                If Not 枠.Exists(Function(w) w.IntersectsWith(r)) Then Return New Point(x, y)
            Next
            y = y + 40
        Loop
    End Function

    ''' <summary>
    ''' The box under p, or 0. side returns -1 for its name row, 0 or 1 for a detail row of L or R,
    ''' with k the detail's index; a row that holds no detail counts as the name.
    ''' </summary>
    Private Function iget_箱位置(ByVal p As Point, ByRef side As Integer, ByRef k As Integer) As Integer
        For i As Integer = n_箱 To 1 Step -1
            If S_箱(i).b有効 AndAlso get_箱枠(i).Contains(p) Then
                side = -1
                k = -1
                With S_箱(i)
                    If p.Y >= iget_行Y(i, 1, 0) Then
                        k = (p.Y - iget_行Y(i, 1, 0)) \ c_行高
                        If k < .nR Then side = 1
                    ElseIf p.Y >= iget_行Y(i, 0, 0) Then
                        k = (p.Y - iget_行Y(i, 0, 0)) \ c_行高
                        If k < .nL Then side = 0
                    End If
                End With
                If side = -1 Then k = -1
                Return i
            End If
        Next
        Return 0
    End Function

    Private Sub Picture図_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Picture図.MouseDown
        Dim side, k As Integer
        i選択箱 = iget_箱位置(e.Location, side, k)
        i選択細 = -1
        i選択メモ = 0
        i移動箱 = i選択箱
        If i選択箱 > 0 Then p移動 = New Point(e.X - S_箱(i選択箱).x, e.Y - S_箱(i選択箱).y)
        Picture図.Invalidate()
    End Sub

    Private Sub Picture図_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Picture図.MouseMove
        If i移動箱 > 0 And e.Button = MouseButtons.Left Then
            S_箱(i移動箱).x = Math.Max(0, e.X - p移動.X)
            S_箱(i移動箱).y = Math.Max(0, e.Y - p移動.Y)
            Picture図.Invalidate()
        End If
    End Sub

    Private Sub Picture図_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Picture図.MouseUp
        If i移動箱 > 0 Then redraw_図()
        i移動箱 = 0
    End Sub

    Private Sub Picture図_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Picture図.MouseDoubleClick
        Dim side, k As Integer
        Dim i As Integer = iget_箱位置(e.Location, side, k)
        i移動箱 = 0
        If i = 0 Then Exit Sub
        If side = -1 Then
            edit_箱(i)
        Else
            edit_細属性(i, side, k)
        End If
    End Sub

    ' ---- boxes and attributes ----

    Private Sub Menuエンティティ追加_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menuエンティティ追加.Click
        If Formプロパティ.ShowDialog(Me, new_箱(), Formプロパティ.m_新規, False, n_箱 + 1) <> DialogResult.OK Then Exit Sub
        n_箱 = n_箱 + 1
        ReDim Preserve S_箱(n_箱)
        copy_箱(Formプロパティ.s箱, S_箱(n_箱))
        Dim p As Point = get_空き位置(get_箱枠(n_箱).Size)
        S_箱(n_箱).x = p.X
        S_箱(n_箱).y = p.Y
        S_箱(n_箱).b有効 = True
        redraw_図()
    End Sub

    Private Sub edit_箱(ByVal i As Integer)
        Dim bck関係 As Boolean = False
        For r As Integer = 1 To n_関係
            If S_関係(r).b有効 And (S_関係(r).i親 = i Or S_関係(r).i子 = i) Then bck関係 = True
        Next
        If Formプロパティ.ShowDialog(Me, S_箱(i), Formプロパティ.m_項目追加, bck関係, i) = DialogResult.OK Then
            copy_箱(Formプロパティ.s箱, S_箱(i))
            redraw_図()
        End If
    End Sub

    ''' <summary>
    ''' On OK the detail and its master take the edits. The dialog writes size and decimals straight
    ''' into the master, so Cancel puts the master back as it was.
    ''' </summary>
    Private Sub edit_細属性(ByVal i As Integer, ByVal side As Integer, ByVal k As Integer)
        Dim d As S細属性 = If(side = 0, S_箱(i).L_細属性(k), S_箱(i).R_細属性(k))
        Dim w属性 As S属性 = S_属性(d.No属性)
        If FormアトリビュートL.ShowDialog(Me, d) = DialogResult.OK Then
            If side = 0 Then S_箱(i).L_細属性(k) = FormアトリビュートL.w細属性 Else S_箱(i).R_細属性(k) = FormアトリビュートL.w細属性
            S_属性(d.No属性).c属性名 = FormアトリビュートL.c属性名
            S_属性(d.No属性).c備考 = FormアトリビュートL.c備考
            S_属性(d.No属性).idドメイン = FormアトリビュートL.idドメイン
        Else
            S_属性(d.No属性) = w属性
        End If
        redraw_図()
    End Sub

    ' ---- memos and search ----

    Private Sub Menuメモ追加_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menuメモ追加.Click
        Dim c As String = InputBox("メモ", "メモ追加")
        If c = "" Then Exit Sub
        n_メモ = n_メモ + 1
        ReDim Preserve S_メモ(n_メモ)
        S_メモ(n_メモ).cメモ = c
        Dim p As Point = get_空き位置(get_メモ枠(n_メモ).Size)
        S_メモ(n_メモ) = New Sメモ With {.cメモ = c, .b有効 = True, .x = p.X, .y = p.Y}
        redraw_図()
    End Sub

    Private Sub Menu検索_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu検索.Click
        If Form検索.Visible Then
            Form検索.Activate()
        Else
            Form検索.Show(Me)
        End If
    End Sub

    Private Sub show_位置(ByVal r As Rectangle)
        Panel図.AutoScrollPosition = New Point(Math.Max(0, r.X - 40), Math.Max(0, r.Y - 40))
        Picture図.Invalidate()
    End Sub

    ''' <summary>
    ''' Scrolls to box i箱 and marks it; iSeq &gt; 0 also marks that detail, 1-based, on the L side for
    ''' i属性区分 0 or 1 and on the R side for 2.
    ''' </summary>
    Public Sub 検索表示(ByVal i箱 As Integer, ByVal iSeq As Integer, ByVal i属性区分 As Integer)
        i選択箱 = i箱
        i選択メモ = 0
        i選択側 = If(i属性区分 = 2, 1, 0)
        i選択細 = iSeq - 1
        show_位置(get_箱枠(i箱))
    End Sub

    Public Sub 検索表示メモ(ByVal iメモ As Integer, ByVal c As String)
        i選択箱 = 0
        i選択細 = -1
        i選択メモ = iメモ
        show_位置(get_メモ枠(iメモ))
    End Sub

    ' ---- physical names ----

    ''' <summary>
    ''' True when no physical name is wrong. Else iNG箱(0) counts the wrong boxes listed from 1, and
    ''' iNG選項(0, 0) the wrong details, column i holding the box, 0 for L or 1 for R, and the index.
    ''' A name is wrong when it is not an ASCII identifier or repeats; 非実装 boxes are skipped.
    ''' </summary>
    Public Function bchk_物理(ByRef iNG箱() As Integer, ByRef iNG選項(,) As Integer) As Boolean
        Dim ng箱 As New List(Of Integer)
        Dim ng選項 As New List(Of Integer())
        For i As Integer = 1 To n_箱
            If S_箱(i).b有効 And S_箱(i).b実装区分 Then
                Dim b重複 As Boolean = False
                For j As Integer = 1 To n_箱
                    If j <> i And S_箱(j).b有効 And S_箱(j).b実装区分 And S_箱(j).c表箱名 = S_箱(i).c表箱名 Then b重複 = True
                Next
                If b重複 Or bng_物理名(S_箱(i).c表箱名) Then ng箱.Add(i)
                Dim c名() As String = get_物理名(i)
                For k As Integer = 0 To c名.Length - 1
                    If bng_物理名(c名(k)) Or Array.IndexOf(c名, c名(k)) <> Array.LastIndexOf(c名, c名(k)) Then
                        ng選項.Add(If(k < S_箱(i).nL, {i, 0, k}, {i, 1, k - S_箱(i).nL}))
                    End If
                Next
            End If
        Next
        ReDim iNG箱(ng箱.Count)
        iNG箱(0) = ng箱.Count
        For i As Integer = 1 To ng箱.Count
            iNG箱(i) = ng箱(i - 1)
        Next
        ReDim iNG選項(2, ng選項.Count)
        iNG選項(0, 0) = ng選項.Count
        For i As Integer = 1 To ng選項.Count
            For r As Integer = 0 To 2
                iNG選項(r, i) = ng選項(i - 1)(r)
            Next
        Next
        Return ng箱.Count = 0 And ng選項.Count = 0
    End Function

    Private Function bng_物理名(ByVal c As String) As Boolean
        Return Not System.Text.RegularExpressions.Regex.IsMatch(c, "^[A-Za-z_][A-Za-z0-9_]*$")
    End Function

    ''' <summary>
    ''' The physical names of box i's details, L side first.
    ''' </summary>
    Private Function get_物理名(ByVal i As Integer) As String()
        Dim c As New List(Of String)
        For k As Integer = 0 To S_箱(i).nL - 1
            c.Add(S_箱(i).L_細属性(k).c物理名称)
        Next
        For k As Integer = 0 To S_箱(i).nR - 1
            c.Add(S_箱(i).R_細属性(k).c物理名称)
        Next
        Return c.ToArray()
    End Function

    Private Sub Menu物理チェック_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu物理チェック.Click
        Dim iNG箱() As Integer = Nothing, iNG選項(,) As Integer = Nothing
        If bchk_物理(iNG箱, iNG選項) Then
            MsgBox("物理名のエラーはありません")
        Else
            If Form物理チェック一覧.Visible Then Form物理チェック一覧.Close()
            Form物理チェック一覧.ShowDialog(Me, iNG箱, iNG選項)
        End If
    End Sub

    ' ---- relations and subsets ----

    Public Function bexist_箱関係(ByVal i箱 As Integer, ByVal i種類 As Integer) As Boolean
        For r As Integer = 1 To n_関係
            If S_関係(r).b有効 And S_関係(r).i親 = i箱 And S_関係(r).i種類 = i種類 Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' The middle of side 0 right, 1 top, 2 left or 3 bottom of box i.
    ''' </summary>
    Private Function get_辺点(ByVal i As Integer, ByVal side As Integer) As Point
        Dim r As Rectangle = get_箱枠(i)
        Select Case side
            Case 0 : Return New Point(r.Right, r.Y + r.Height \ 2)
            Case 1 : Return New Point(r.X + r.Width \ 2, r.Y)
            Case 2 : Return New Point(r.X, r.Y + r.Height \ 2)
            Case Else : Return New Point(r.X + r.Width \ 2, r.Bottom)
        End Select
    End Function

    ''' <summary>
    ''' Relation i's line times fct, x in Pts and y in Pts2, nPts segments: b False the part from the
    ''' parent's side to the bend, True from the bend to the child's side. False for an unused slot.
    ''' </summary>
    Public Function bget_pr_Pt(ByVal i As Integer, ByVal fct As Single, ByRef Pts() As Long, ByRef Pts2() As Long, ByRef nPts As Integer, ByVal b As Boolean) As Boolean
        If i < 1 Or i > n_関係 Then Return False
        If Not S_関係(i).b有効 Then Return False
        With S_関係(i)
            Dim P As Point = get_辺点(.i親, .i親辺)
            Dim C As Point = get_辺点(.i子, .i子辺)
            Dim pv As Boolean = .i親辺 Mod 2 = 1
            Dim pt() As Point
            If pv = (.i子辺 Mod 2 = 1) Then
                ' Both sides face the same way: out to the middle, across, and in.
                Dim B1 As Point = If(pv, New Point(P.X, (P.Y + C.Y) \ 2), New Point((P.X + C.X) \ 2, P.Y))
                pt = If(b, {B1, If(pv, New Point(C.X, B1.Y), New Point(B1.X, C.Y)), C}, {P, B1})
            Else
                Dim B1 As Point = If(pv, New Point(P.X, C.Y), New Point(C.X, P.Y))
                pt = If(b, {B1, C}, {P, B1})
            End If
            nPts = pt.Length - 1
            ReDim Pts(nPts)
            ReDim Pts2(nPts)
            For k As Integer = 0 To nPts
                Pts(k) = pt(k).X * fct
                Pts2(k) = pt(k).Y * fct
            Next
        End With
        Return True
    End Function

    ''' <summary>
    ''' On the selected box: on OK its basis is stored; a box with no subset yet gets isb_箱数 new
    ''' boxes beside it, joined by kind-11 relations; one that has them keeps them and takes the new
    ''' 同違 and 上下.
    ''' </summary>
    Private Sub Menuサブセット_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menuサブセット.Click
        Dim p As Integer = i選択箱
        If p = 0 Then Exit Sub
        Dim cnm(S_箱(p).nR - 1) As String
        For k As Integer = 0 To S_箱(p).nR - 1
            cnm(k) = cget_細名(S_箱(p).R_細属性(k))
        Next
        Dim bプロパティ As Boolean = bexist_箱関係(p, 11)
        Dim b同違 As Boolean = True, b上下 As Boolean = True
        For r As Integer = 1 To n_関係
            If S_関係(r).b有効 And S_関係(r).i親 = p And S_関係(r).i種類 = 11 Then
                b同違 = S_関係(r).b同違
                b上下 = S_関係(r).b上下
            End If
        Next
        If Formサブセット.ShowDialog(Me, S_箱(p).c区分根拠, S_箱(p).nR - 1, cnm, bプロパティ, b同違, b上下) <> DialogResult.OK Then Exit Sub
        With Formサブセット
            S_箱(p).c区分根拠 = .csb_区分根拠
            If bプロパティ Then
                For r As Integer = 1 To n_関係
                    If S_関係(r).b有効 And S_関係(r).i親 = p And S_関係(r).i種類 = 11 Then
                        S_関係(r).b同違 = .bsb_同違
                        S_関係(r).b上下 = .bsb_上下
                    End If
                Next
            Else
                Dim c名() As String = {}
                If .bsb_クリップ And Clipboard.ContainsText() Then c名 = Split(Replace(Clipboard.GetText(), vbCrLf, vbLf), vbLf)
                Dim pr As Rectangle = get_箱枠(p)
                Dim x As Integer = pr.Right + 80, y As Integer = pr.Bottom + 60
                If .isb_先 = 0 Then y = pr.Y Else x = pr.X
                For k As Integer = 0 To .isb_箱数 - 1
                    Dim w As S箱 = new_箱()
                    w.cBox名 = If(k < c名.Length AndAlso c名(k) <> "", c名(k), S_箱(p).cBox名 & (k + 1))
                    w.c表箱名 = w.cBox名
                    w.iタイプ = S_箱(p).iタイプ
                    w.b有効 = True
                    w.nL = S_箱(p).nL
                    ReDim w.L_細属性(w.nL - 1)
                    For j As Integer = 0 To w.nL - 1
                        w.L_細属性(j) = S_箱(p).L_細属性(j)
                        w.L_細属性(j).i属性区分 = 1
                    Next
                    w.x = x
                    w.y = y
                    n_箱 = n_箱 + 1
                    ReDim Preserve S_箱(n_箱)
                    S_箱(n_箱) = w
                    If .isb_先 = 0 Then y = y + get_箱枠(n_箱).Height + 20 Else x = x + get_箱枠(n_箱).Width + 20
                    n_関係 = n_関係 + 1
                    ReDim Preserve S_関係(n_関係)
                    S_関係(n_関係) = New S関係 With {.i種類 = 11, .i親 = p, .i子 = n_箱, .i親辺 = Formサブセット.isb_先,
                        .i子辺 = Formサブセット.isb_後, .b同違 = Formサブセット.bsb_同違, .b上下 = Formサブセット.bsb_上下, .b有効 = True}
                Next
            End If
        End With
        redraw_図()
    End Sub

    ' ---- printing ----

    ''' <summary>
    ''' The width (0) or height (1) of diagram that one printed page covers at zoom Pfacter.
    ''' </summary>
    Public Function iget_iサイズ(ByVal i As Integer) As Integer
        Return If(i = 0, c_頁幅, c_頁高) / S_印刷.Pfacter
    End Function

    ''' <summary>
    ''' Sizes the page map to the tiles that cover every valid box and memo, all marked.
    ''' </summary>
    Public Sub get_印刷範囲()
        Dim p As Point = get_図範囲()
        map_列 = p.X \ iget_iサイズ(0)
        map_行 = p.Y \ iget_iサイズ(1)
        ReDim b_map印刷(map_行, map_列)
        For i行 As Integer = 0 To map_行
            For i列 As Integer = 0 To map_列
                b_map印刷(i行, i列) = True
            Next
        Next
    End Sub

    Public Function bget_pr_箱(ByVal i As Integer, ByVal fct As Single, ByRef x1 As Long, ByRef y1 As Long, ByRef wd As Integer, ByRef ht As Integer) As Boolean
        If i < 1 Or i > n_箱 Then Return False
        If Not S_箱(i).b有効 Then Return False
        Dim r As Rectangle = get_箱枠(i)
        x1 = r.X * fct
        y1 = r.Y * fct
        wd = r.Width * fct
        ht = r.Height * fct
        Return True
    End Function

    Private Sub Menu印刷_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Menu印刷.Click
        get_印刷範囲()
        Dim dr As DialogResult = Form印刷.ShowDialog(Me, 0, S_印刷.Pfacter)
        If dr <> DialogResult.OK And dr <> DialogResult.Yes Then Exit Sub
        pr_頁.Clear()
        For i行 As Integer = 0 To map_行
            For i列 As Integer = 0 To map_列
                If b_PDF印刷 Or b_map印刷(i行, i列) Then pr_頁.Add(New Point(i列, i行))
            Next
        Next
        If pr_頁.Count = 0 Then Exit Sub
        PrintDocument1.PrinterSettings = New Printing.PrinterSettings()
        If b_PDF印刷 Then
            For Each c As String In Printing.PrinterSettings.InstalledPrinters
                If c.Contains("PDF") Then PrintDocument1.PrinterSettings.PrinterName = c
            Next
        End If
        With PrintDocument1.DefaultPageSettings
            .PaperSize = New Printing.PaperSize("A4", 827, 1169)
            .Margins = New Printing.Margins(50, 50, 50, 50)
        End With
        If dr = DialogResult.Yes Then
            ' Mono's preview leaves its own controller on the document, so later prints would only preview.
            Dim pc As Printing.PrintController = PrintDocument1.PrintController
            PrintPreviewDialog1.Document = PrintDocument1
            PrintPreviewDialog1.ShowDialog(Me)
            PrintDocument1.PrintController = pc
        Else
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pr_ix = 0
    End Sub

    ''' <summary>
    ''' One page a tile: what tile pr_頁(pr_ix) covers of the diagram, at zoom Pfacter. The tile is drawn
    ''' on a bitmap at twice the print resolution and placed on the page, since under Mono text drawn
    ''' straight on a printer's page lands away from its place.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim p As Point = pr_頁(pr_ix)
        Using bmp As New Bitmap(c_頁幅 * 2, c_頁高 * 2), g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            g.ScaleTransform(2 * S_印刷.Pfacter, 2 * S_印刷.Pfacter)
            g.TranslateTransform(-p.X * iget_iサイズ(0), -p.Y * iget_iサイズ(1))
            draw_図(g, S_印刷.b白黒, False)
            e.Graphics.DrawImage(bmp, e.MarginBounds.X, e.MarginBounds.Y, c_頁幅, c_頁高)
        End Using
        pr_ix = pr_ix + 1
        e.HasMorePages = pr_ix < pr_頁.Count
    End Sub
End Class
