''' <summary>
''' Shows a list of boxes and attributes that failed a physical-name check, and lets the user jump
''' to each one. ShowDialog fills the ListView and then calls Show, which does not wait, so it
''' returns the Cancel value set just before. Clicking a row passes values from its hidden columns
''' to ICATer's search routines. The re-check button reruns ICATer.bchk_物理 and either rebuilds the
''' list from its results or closes the form.
''' </summary>
Public Class Form物理チェック一覧

    Public Overloads Function ShowDialog(ByVal Owner As IWin32Window, ByVal i箱() As Integer, ByVal i選項(,) As Integer) As DialogResult
        set_listAll(i箱, i選項)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        MyBase.Show(Owner)
        ShowDialog = Me.DialogResult
    End Function

    ''' <summary>
    ''' i箱(0) holds the box count, and entries 1 to that count are box indexes. i選項(0,0) holds the
    ''' option count, and for each column i, row 0 is the box index. Row 1 picks L_細属性 when it is 0
    ''' and R_細属性 otherwise. Row 2 is a zero-based attribute index.
    ''' </summary>
    Private Sub set_listAll(ByVal i箱() As Integer, ByVal i選項(,) As Integer)
        Dim i As Integer, j As Integer
        'Listview_選択肢
        With Me.ListV検索
            .Clear()
            .CheckBoxes = False
            .FullRowSelect = True
            .GridLines = True
            .View = View.Details

            .Columns.Add("物理名称", 200, HorizontalAlignment.Left)
            .Columns.Add("箱論理名", 200, HorizontalAlignment.Left)
            .Columns.Add("Seq", 40, HorizontalAlignment.Center)
            .Columns.Add("属性", 75, HorizontalAlignment.Center)
            .Columns.Add("箱ID", 40, HorizontalAlignment.Center)
            .Columns.Add("属性区分", 5, HorizontalAlignment.Center)

            ' j numbers rows across both loops, so each SubItems call targets the row just added.
            j = -1
            For i = 1 To i箱(0)
                j += 1
                .Items.Add(ICATer.S_箱(i箱(i)).c表箱名, j)
                .Items(j).SubItems.Add(ICATer.S_箱(i箱(i)).cBox名)
                .Items(j).SubItems.Add(0)
                .Items(j).SubItems.Add("エンティティ")
                .Items(j).SubItems.Add(i箱(i))
                .Items(j).SubItems.Add(0)
            Next

            For i = 1 To i選項(0, 0)
                j += 1
                If i選項(1, i) = 0 Then
                    '属性
                    .Items.Add(ICATer.S_箱(i選項(0, i)).L_細属性(i選項(2, i)).c物理名称, j)
                    .Items(j).SubItems.Add(ICATer.S_箱(i選項(0, i)).cBox名)
                    ' The zero-based index is shown one-based, so index 2 displays as Seq 3.
                    .Items(j).SubItems.Add(i選項(2, i) + 1)
                    .Items(j).SubItems.Add("No.コード")
                    .Items(j).SubItems.Add(i選項(0, i))
                    .Items(j).SubItems.Add(ICATer.S_箱(i選項(0, i)).L_細属性(i選項(2, i)).i属性区分)
                Else
                    '変遷
                    .Items.Add(ICATer.S_箱(i選項(0, i)).R_細属性(i選項(2, i)).c物理名称, j)
                    .Items(j).SubItems.Add(ICATer.S_箱(i選項(0, i)).cBox名)
                    .Items(j).SubItems.Add(i選項(2, i) + 1)
                    .Items(j).SubItems.Add("アトリビュート")
                    .Items(j).SubItems.Add(i選項(0, i))
                    .Items(j).SubItems.Add(ICATer.S_箱(i選項(0, i)).R_細属性(i選項(2, i)).i属性区分)
                End If
            Next
        End With
    End Sub

    Private Sub ListV検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListV検索.Click
        For Each s As ListViewItem In ListV検索.SelectedItems
            ' SubItems(4) is the 箱ID column, and SubItems(2) and SubItems(5) are Seq and 属性区分.
            If s.SubItems(4).Text = "0" Then
                ICATer.検索表示メモ(CInt(s.SubItems(2).Text), s.Text)
            Else
                ICATer.検索表示(CInt(s.SubItems(4).Text), CInt(s.SubItems(2).Text), CInt(s.SubItems(5).Text))
            End If
        Next
    End Sub

    Private Sub Button再確認_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button再確認.Click
        Dim iNG箱() As Integer, iNG選項(,) As Integer
        ' When the check returns False, the list is rebuilt in place from the arrays passed to it.
        If ICATer.bchk_物理(iNG箱, iNG選項) = False Then
            '表示更新
            set_listAll(iNG箱, iNG選項)
        Else
            MsgBox("おめでとうございます！" & vbCrLf & "エラーは無くなりました")
            Me.Close()
        End If
    End Sub

    Private Sub Form物理チェック一覧_SizeChanged(sender As Object, e As EventArgs) Handles MyBase.SizeChanged
        ' Keeps a 20-pixel side margin and leaves the button's height plus 30 pixels below the
        ' list.
        ListV検索.Width = Me.ClientSize.Width - 20
        ListV検索.Height = Me.ClientSize.Height - (Button再確認.Height + 30)
    End Sub
End Class
