''' <summary>
''' A dialog lets the user choose which sheets of a page grid to print, the print scale, and
''' monochrome or PDF output. ShowDialog selects a scale entry from the caller's factor, which runs
''' the scale handler when the index changes. That handler asks ICATer to recompute the print range
''' and then sizes the preview cells. The paint handler fills the selected cells, draws a dashed
''' sheet grid, and overlays boxes and lines fetched from ICATer at the same scale. Clicks toggle
''' ICATer.b_map印刷, the selection map shared with the rest of the program, and the buttons close the
''' dialog as OK, Cancel or Yes for preview.
''' </summary>
Public Class Form印刷
    Dim i_用紙サイズ As Integer
    Dim i_用紙X As Integer
    Dim i_用紙Y As Integer
    ''' <summary>
    ''' Preview pixels per sheet unit, set by chg_倍率 and also passed to ICATer's drawing helpers.
    ''' </summary>
    Dim fct As Single
    Dim p_facter As Single

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' The result stays Cancel unless at least one sheet is selected, so an all-cleared map
        ' closes as Cancel.
        DialogResult = Windows.Forms.DialogResult.Cancel
        For i行 As Integer = 0 To ICATer.map_行
            For i列 As Integer = 0 To ICATer.map_列
                If (ICATer.b_map印刷(i行, i列)) Then
                    DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                    Exit Sub
                End If
            Next
        Next
        Me.Close()
    End Sub
    Private Sub BtnCANCEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCANCEL.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Btnプレビュー_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnプレビュー.Click
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub


    Private Sub RBtn_全選択_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn_全選択.CheckedChanged
        reset_map(ICATer.b_map印刷, ICATer.map_行, ICATer.map_列, True)
        Picture画板.Refresh()
    End Sub

    Private Sub RBtn_全解除_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn_全解除.CheckedChanged
        reset_map(ICATer.b_map印刷, ICATer.map_行, ICATer.map_列, False)
        Picture画板.Refresh()

    End Sub

    Private Sub Picture画板_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Picture画板.Click
        Dim p As System.Drawing.Point

        Dim mux As Integer
        Dim muy As Integer
        p = Picture画板.PointToClient(Cursor.Position)      'ピクチャー座標へ変換

        ' Integer division by the cell size gives the cell index, e.g. p.Y = 130 with 60-pixel
        ' rows gives row 2.
        muy = Int(p.Y / i_用紙Y)
        mux = Int(p.X / i_用紙X)
        With ICATer
            ' A click beyond the last row or column changes nothing.
            If (0 <= .map_行 And muy <= .map_行 And 0 <= mux And mux <= .map_列) Then
                .b_map印刷(muy, mux) = Not .b_map印刷(muy, mux)
            End If
        End With
        Picture画板.Refresh()
    End Sub

    Private Sub Combo倍率_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo倍率.SelectedIndexChanged
        ICATer.S_印刷.i印刷倍率 = Combo倍率.Text
        ' The combo text is a percentage, e.g. "80" gives a factor of 0.8.
        ICATer.S_印刷.Pfacter = CDbl(Combo倍率.Text) / 100.0      '% --> 倍率

        p_facter = ICATer.S_印刷.Pfacter
        ' chg_倍率 runs next and reads map_行 and map_列, so it picks up whatever range ICATer sets
        ' here.
        ICATer.get_印刷範囲()
        chg_倍率()

        Picture画板.Refresh()
    End Sub
    Private Sub chg_倍率()
        Dim fct2 As Single
        With ICATer
            ' The smaller of the width and height ratios keeps the whole grid inside the picture
            ' box. For example, a 400x300 box, 100x140 sheets, 3 columns and 2 rows give 1.333 and
            ' 1.071. The smaller one, 1.071, is kept, giving 107x150 cells.
            fct2 = Picture画板.Size.Width / (ICATer.iget_iサイズ(0) * (.map_列 + 1))
            fct = Picture画板.Size.Height / (ICATer.iget_iサイズ(1) * (.map_行 + 1))
            If fct > fct2 Then fct = fct2
        End With
        i_用紙Y = ICATer.iget_iサイズ(1) * fct
        i_用紙X = ICATer.iget_iサイズ(0) * fct

    End Sub
    ''' <summary>
    ''' The factor selects the first combo entry whose threshold it does not exceed, e.g. 0.65 gives
    ''' index 2, and anything above 0.9 gives the last entry.
    ''' </summary>
    Public Shadows Function ShowDialog(ByVal Owner As System.Windows.Forms.IWin32Window, ByVal i用紙サイズ As Integer, ByRef facter As Single) As System.Windows.Forms.DialogResult

        i_用紙サイズ = i用紙サイズ
        p_facter = facter
        ' If the PDF option was checked, unchecking it runs its handler, which clears
        ' ICATer.b_PDF印刷.
        RBtn_PDF.Checked = False
        If facter <= 0.5 Then
            Combo倍率.SelectedIndex = 0
        ElseIf facter <= 0.6 Then
            Combo倍率.SelectedIndex = 1
        ElseIf facter <= 0.7 Then
            Combo倍率.SelectedIndex = 2
        ElseIf facter <= 0.8 Then
            Combo倍率.SelectedIndex = 3
        ElseIf facter <= 0.9 Then
            Combo倍率.SelectedIndex = 4
        Else
            Combo倍率.SelectedIndex = 5
        End If

        If ICATer.S_印刷.b白黒 Then
            Check白黒.Checked = True
        Else
            Check白黒.Checked = False
        End If
        Return MyBase.ShowDialog(Owner)


    End Function
    ''' <summary>
    ''' The array is a reference, so these writes change the caller's map even though it is passed
    ''' ByVal.
    ''' </summary>
    Private Sub reset_map(ByVal bmap(,) As Boolean, ByVal map行 As Integer, ByVal map列 As Integer, ByVal bdt As Boolean)
        For i行 As Integer = 0 To map行
            For i列 As Integer = 0 To map列
                bmap(i行, i列) = bdt
            Next
        Next
    End Sub
    Private Sub Picture画板_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Picture画板.Paint
        Dim pn_枠 As New Pen(Color.Black, 1)
        Dim pn_箱 As New Pen(Color.Black, 1)
        Dim brush枠線 As SolidBrush
        pn_枠.DashStyle = Drawing2D.DashStyle.Dash
        brush枠線 = New SolidBrush(Color.SkyBlue)
        Dim x1 As Long
        Dim y1 As Long
        Dim wd As Integer
        Dim ht As Integer
        Dim Pts() As Long
        Dim Pts2() As Long
        Dim nPts As Integer
        With ICATer
            For i行 As Integer = 0 To .map_行
                For i列 As Integer = 0 To .map_列
                    If (.b_map印刷(i行, i列)) Then
                        e.Graphics.FillRectangle(brush枠線, i列 * i_用紙X, i行 * i_用紙Y, i_用紙X, i_用紙Y)
                    End If
                Next
            Next

            ' The grid extent is clamped to the last visible pixel so the outer border stays on
            ' screen.
            Dim m行最下端 As Integer = ((ICATer.map_行 + 1) * i_用紙Y)
            If (Not (m行最下端 < Picture画板.Size.Height)) Then
                m行最下端 = Picture画板.Size.Height - 1
            End If
            Dim m列右端 As Integer = ((ICATer.map_列 + 1) * i_用紙X)
            If (Not (m列右端 < Picture画板.Size.Width)) Then
                m列右端 = Picture画板.Size.Width - 1
            End If
            For i行 As Integer = 0 To .map_行 + 1

                ' A line that would fall past the clamped edge is drawn on the edge instead.
                If m行最下端 < i行 * i_用紙Y Then
                    e.Graphics.DrawLine(pn_枠, 0, m行最下端, m列右端, m行最下端)

                Else
                    e.Graphics.DrawLine(pn_枠, 0, i行 * i_用紙Y, m列右端, i行 * i_用紙Y)
                End If
                For i列 As Integer = 0 To .map_列 + 1
                    If (m列右端 < i列 * i_用紙X) Then
                        e.Graphics.DrawLine(pn_枠, m列右端, 0, m列右端, m行最下端)

                    Else
                        e.Graphics.DrawLine(pn_枠, i列 * i_用紙X, 0, i列 * i_用紙X, m行最下端)
                    End If
                Next
            Next
            ' Boxes come from ICATer already scaled by fct, and only those for which it returns
            ' True are drawn.
            For i節 As Integer = 0 To .n_箱
                If ICATer.bget_pr_箱(i節, fct, x1, y1, wd, ht) Then
                    e.Graphics.DrawRectangle(pn_箱, x1, y1, wd, ht)
                End If
            Next
            For i節 As Integer = 0 To .n_関係
                ' Each relation is fetched twice, once with the flag False and once with it True,
                ' and both polylines are drawn.
                If (ICATer.bget_pr_Pt(i節, fct, Pts, Pts2, nPts, False)) Then
                    ' nPts + 1 points give nPts segments, each joining point i - 1 to point i.
                    For i = 1 To nPts
                        e.Graphics.DrawLine(pn_箱, Pts(i - 1), Pts2(i - 1), Pts(i), Pts2(i))
                    Next
                End If
                If (ICATer.bget_pr_Pt(i節, fct, Pts, Pts2, nPts, True)) Then
                    For i = 1 To nPts
                        e.Graphics.DrawLine(pn_箱, Pts(i - 1), Pts2(i - 1), Pts(i), Pts2(i))
                    Next
                End If
            Next
        End With
        ' The pens and brush are created on every paint, so they are released here.
        pn_枠.Dispose()
        pn_箱.Dispose()
        brush枠線.Dispose()
        e.Dispose()

    End Sub

    Private Sub Check白黒_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Check白黒.CheckedChanged
        If (Check白黒.Checked) Then
            ICATer.S_印刷.b白黒 = True
        Else
            ICATer.S_印刷.b白黒 = False
        End If
    End Sub

    Private Sub RBtn_PDF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBtn_PDF.CheckedChanged
        If (RBtn_PDF.Checked) Then
            ICATer.b_PDF印刷 = True
        Else
            ICATer.b_PDF印刷 = False
        End If
    End Sub
End Class
