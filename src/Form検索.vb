''' <summary>
''' Searches the model data held in ICATer for a term, lists every hit in a checkable details list
''' view, and asks ICATer to display a hit when it is clicked. Eight checkboxes choose which fields
''' are searched: attribute names, physical names and notes, entity names, table names, notes and
''' grounds, and memos. CkB完全一致 switches between exact equality and substring matching. Btn検索, or a
''' history pick in Cmb検索語, calls set_listAll, which rebuilds the list through set_list1. The term
''' is then moved to the front of the shared ICATer.c検索文字 history, which reset_Cmb検索語 loads into the
''' combo, and each row's text columns carry the box number, sequence and kind that the click
''' handler parses back.
''' </summary>
Public Class Form検索

    Public Const m_新規 = 16

    Public s箱 As New ICATer.S箱

    ''' <summary>
    ''' Kind labels written to the LR column by set_listAll. ListV検索_Click compares the column text
    ''' against cc_AT, cc_ID and cc_RU to decide whether to pass the sequence number, so those three
    ''' must stay distinct from the other labels.
    ''' </summary>
    Dim cc_ID As String = "Identifier"
    Dim cc_RU As String = "ReUsed"
    Dim cc_AT As String = "アトリビュート"
    Dim cc_ET As String = "エンティティ"
    Dim cc_KK As String = "区分根拠"
    Dim cc_MM As String = "メモ"
    Dim cc_CA As String = "アトリビュート備考"
    Dim cc_CB As String = "エンティティ備考"
    Dim cc_PN As String = "物理エンティティ"

    ''' <summary>
    ''' Resets the form to its default scope (all eight field checkboxes on, substring matching),
    ''' reloads the history with no pinned entry, and shows the form modelessly. MyBase.Show does
    ''' not wait, so the value returned is the Cancel set just before it unless DialogResult changes
    ''' during the call.
    ''' </summary>
    Public Overloads Function Show(ByVal Owner As IWin32Window) As DialogResult
        CkB完全一致.Checked = False
        reset_ckb(True)
        reset_Cmb検索語("")
        Cmb検索語.Focus()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        MyBase.Show(Owner)
        Show = Me.DialogResult
    End Function

    Private Sub set_listAll(ByVal cdata As String)

        Dim i属性 As Integer
        Dim i箱 As Integer
        Dim i細 As Integer

        Dim c属性 As String

        With Me.ListV検索
            .Clear()
            .CheckBoxes = True          ' CheckBox の表示
            .FullRowSelect = True       ' 行全体を選択対象とする
            .GridLines = True           ' 格子を用いる
            .View = View.Details

            ' Columns are read back by position in ListV検索_Click: SubItems(2) is Seq, (3) the kind
            ' label, (4) the box number or "0" for a memo, and (5) the attribute class.
            .Columns.Add("名称", 210, HorizontalAlignment.Left)
            .Columns.Add("箱", 210, HorizontalAlignment.Left)
            .Columns.Add("Seq", 50, HorizontalAlignment.Left)
            .Columns.Add("LR", 75, HorizontalAlignment.Left)
            .Columns.Add("No", 125, HorizontalAlignment.Left)
            .Columns.Add("属性区分", 30, HorizontalAlignment.Center)

            ' Row counter shared by all sections. set_list1 increments it before adding, so the
            ' first row gets index 0 and each index equals the row's position in the freshly
            ' cleared list.
            Dim i As Integer = -1

            ' Attribute pass: each valid attribute whose name or note matches is looked up in
            ' every valid box, numbered from 1. The box's L and R detail lists are scanned for
            ' entries pointing at that attribute, and one row is added per occurrence.
            If CkbA論理.Checked Or CkbA備考.Checked Then
                For i属性 = 0 To ICATer.n_属性
                    If ICATer.S_属性(i属性).b有効 Then
                        If bchk_検索_A論理備考(i属性, cdata) Then
                            For i箱 = 1 To ICATer.n_箱
                                If ICATer.S_箱(i箱).b有効 Then
                                    If ICATer.S_箱(i箱).nL > 0 Then
                                        For i細 = 0 To ICATer.S_箱(i箱).nL - 1
                                            If ICATer.S_箱(i箱).L_細属性(i細).No属性 = i属性 Then
                                                ' L-side details are labelled by class: 0 gives
                                                ' Identifier and any other value gives ReUsed.
                                                ' R-side details are labelled アトリビュート regardless of
                                                ' class.
                                                If ICATer.S_箱(i箱).L_細属性(i細).i属性区分 = 0 Then
                                                    c属性 = Me.cc_ID
                                                Else
                                                    c属性 = Me.cc_RU
                                                End If
                                                ' Seq is the 1-based position in the detail list,
                                                ' e.g. i細 = 2 shows as 3.
                                                Me.set_list1(i, ICATer.S_属性(i属性).c属性名, ICATer.S_箱(i箱).cBox名, i細 + 1, c属性, CStr(i箱), ICATer.S_箱(i箱).L_細属性(i細).i属性区分)
                                            End If
                                        Next
                                    End If
                                    If ICATer.S_箱(i箱).nR > 0 Then
                                        For i細 = 0 To ICATer.S_箱(i箱).nR - 1
                                            If ICATer.S_箱(i箱).R_細属性(i細).No属性 = i属性 Then
                                                Me.set_list1(i, ICATer.S_属性(i属性).c属性名, _
                                                ICATer.S_箱(i箱).cBox名, i細 + 1, Me.cc_AT, CStr(i箱), ICATer.S_箱(i箱).R_細属性(i細).i属性区分)
                                            End If
                                        Next
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If

            ' The physical/notes pass works per detail rather than per attribute. The physical and
            ' note checks are separate, so a detail that matches both, or that the attribute pass
            ' already listed through CkbA備考, gets one row per match.
            If CkbA物理.Checked Or CkbA備考.Checked Then
                For i箱 = 1 To ICATer.n_箱
                    If ICATer.S_箱(i箱).b有効 Then
                        If ICATer.S_箱(i箱).nL > 0 Then
                            For i細 = 0 To ICATer.S_箱(i箱).nL - 1
                                If CkbA物理.Checked Then
                                    If bchk_検索(ICATer.S_箱(i箱).L_細属性(i細).c物理名称, cdata) Then
                                        If ICATer.S_箱(i箱).L_細属性(i細).i属性区分 = 0 Then
                                            c属性 = Me.cc_ID
                                        Else
                                            c属性 = Me.cc_RU
                                        End If
                                        Me.set_list1(i, ICATer.S_箱(i箱).L_細属性(i細).c物理名称, _
                                                ICATer.S_箱(i箱).cBox名, i細 + 1, c属性, CStr(i箱), ICATer.S_箱(i箱).L_細属性(i細).i属性区分)
                                    End If
                                End If
                                If CkbA備考.Checked Then
                                    ' A note hit is any of the three text fields c前提, cロック or c計算式
                                    ' matching the term.
                                    If bchk_検索(ICATer.S_箱(i箱).L_細属性(i細).c前提, cdata) Or bchk_検索(ICATer.S_箱(i箱).L_細属性(i細).cロック, cdata) Or bchk_検索(ICATer.S_箱(i箱).L_細属性(i細).c計算式, cdata) Then
                                        If ICATer.S_箱(i箱).L_細属性(i細).i属性区分 = 0 Then
                                            c属性 = Me.cc_ID
                                        Else
                                            c属性 = Me.cc_RU
                                        End If
                                        Me.set_list1(i, ICATer.S_箱(i箱).L_細属性(i細).c物理名称, _
                                                ICATer.S_箱(i箱).cBox名, i細 + 1, c属性, CStr(i箱), ICATer.S_箱(i箱).L_細属性(i細).i属性区分)
                                    End If
                                End If
                            Next
                        End If
                        If ICATer.S_箱(i箱).nR > 0 Then
                            For i細 = 0 To ICATer.S_箱(i箱).nR - 1
                                If CkbA物理.Checked Then
                                    If bchk_検索(ICATer.S_箱(i箱).R_細属性(i細).c物理名称, cdata) Then
                                        Me.set_list1(i, ICATer.S_箱(i箱).R_細属性(i細).c物理名称, _
                                                ICATer.S_箱(i箱).cBox名, i細 + 1, Me.cc_AT, CStr(i箱), ICATer.S_箱(i箱).R_細属性(i細).i属性区分)
                                    End If
                                End If
                                If CkbA備考.Checked Then
                                    If bchk_検索(ICATer.S_箱(i箱).R_細属性(i細).c前提, cdata) Or bchk_検索(ICATer.S_箱(i箱).R_細属性(i細).cロック, cdata) Or bchk_検索(ICATer.S_箱(i箱).R_細属性(i細).c計算式, cdata) Then
                                        Me.set_list1(i, ICATer.S_箱(i箱).R_細属性(i細).c物理名称, _
                                                ICATer.S_箱(i箱).cBox名, i細 + 1, Me.cc_AT, CStr(i箱), ICATer.S_箱(i箱).R_細属性(i細).i属性区分)
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If

            ' The entity pass adds rows with Seq 0 and class 0, and the label tells which field
            ' matched. The name column shows the matched field, except for note hits, which show
            ' the box name.
            If CkbE論理.Checked Or CkbE物理.Checked Or CkbE備考.Checked Or CkbE根拠.Checked Then
                For i箱 = 1 To ICATer.n_箱
                    If ICATer.S_箱(i箱).b有効 Then

                        If CkbE論理.Checked Then
                            If bchk_検索(ICATer.S_箱(i箱).cBox名, cdata) Then
                                Me.set_list1(i, ICATer.S_箱(i箱).cBox名, _
                                                ICATer.S_箱(i箱).cBox名, 0, Me.cc_ET, CStr(i箱), 0)
                            End If
                        End If

                        If CkbE物理.Checked Then
                            If bchk_検索(ICATer.S_箱(i箱).c表箱名, cdata) Then
                                Me.set_list1(i, ICATer.S_箱(i箱).c表箱名, _
                                               ICATer.S_箱(i箱).cBox名, 0, Me.cc_PN, CStr(i箱), 0)
                            End If
                        End If

                        If CkbE備考.Checked Then
                            If bchk_検索(ICATer.S_箱(i箱).c備考, cdata) Then
                                Me.set_list1(i, ICATer.S_箱(i箱).cBox名, _
                                                 ICATer.S_箱(i箱).cBox名, 0, Me.cc_CB, CStr(i箱), 0)
                            End If
                        End If

                        If CkbE根拠.Checked Then

                            If bchk_検索(ICATer.S_箱(i箱).c区分根拠, cdata) Then
                                ' A grounds hit is listed only when ICATer.bexist_箱関係 also returns
                                ' true for this box with argument 11.
                                If ICATer.bexist_箱関係(i箱, 11) Then
                                    Me.set_list1(i, ICATer.S_箱(i箱).c区分根拠, _
                                        ICATer.S_箱(i箱).cBox名, 0, Me.cc_KK, CStr(i箱), 0)
                                End If
                            End If
                        End If
                    End If
                Next
            End If

            ' Memo rows put the memo index in the Seq column and "0" in the box column. Box
            ' numbers start at 1, so ListV検索_Click uses "0" to recognise a memo.
            If Ckbメモ.Checked Then
                For i属性 = 0 To ICATer.n_メモ
                    If ICATer.S_メモ(i属性).b有効 Then
                        If bchk_検索(ICATer.S_メモ(i属性).cメモ, cdata) Then
                            Me.set_list1(i, ICATer.S_メモ(i属性).cメモ, _
                                                ICATer.S_メモ(i属性).cメモ, CStr(i属性), Me.cc_MM, "0", "")
                        End If
                    End If
                Next
            End If
        End With

    End Sub

    Private Function bchk_検索_A論理備考(ByVal ix As Integer, ByVal cdata As String) As Boolean
        bchk_検索_A論理備考 = False

        ' In exact mode the field must equal the term; otherwise a substring hit counts. And binds
        ' tighter than Or, so this reads (logical checked and name matches) or (notes checked and
        ' note matches), with both sides evaluated.
        If CkB完全一致.Checked Then
            If CkbA論理.Checked And ICATer.S_属性(ix).c属性名 = cdata _
                Or CkbA備考.Checked And ICATer.S_属性(ix).c備考 = cdata Then
                bchk_検索_A論理備考 = True
            End If
        Else
            If CkbA論理.Checked And ICATer.S_属性(ix).c属性名.IndexOf(cdata) >= 0 _
                Or CkbA備考.Checked And ICATer.S_属性(ix).c備考.IndexOf(cdata) >= 0 Then
                bchk_検索_A論理備考 = True
            End If
        End If
    End Function

    Private Function bchk_検索(ByVal cdt As String, ByVal cdata As String) As Boolean
        bchk_検索 = False

        If CkB完全一致.Checked Then
            If cdt = cdata Then
                bchk_検索 = True
            End If
        Else
            ' IndexOf returns 0 for an empty term, so in substring mode an empty term matches
            ' every field; Btn検索_Click does not search on empty text.
            If cdt.IndexOf(cdata) >= 0 Then
                bchk_検索 = True
            End If
        End If
    End Function

    ''' <summary>
    ''' ni is ByRef, so the caller's counter advances. It is passed as the item's image index and
    ''' then used to address the new item, which relies on rows being appended in order to the list
    ''' that set_listAll cleared.
    ''' </summary>
    Private Sub set_list1(ByRef ni As Integer, ByVal c名称 As String, _
                ByVal c箱 As String, _
                ByVal cSeq As String, ByVal cLR As String, ByVal cNo As String, ByVal c属性 As String)
        With Me.ListV検索
            ni = ni + 1
            .Items.Add(c名称, ni)
            .Items(ni).SubItems.Add(c箱)
            .Items(ni).SubItems.Add(cSeq)
            .Items(ni).SubItems.Add(cLR)
            .Items(ni).SubItems.Add(cNo)
            .Items(ni).SubItems.Add(c属性)
        End With
    End Sub

    Private Sub ListV検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListV検索.Click

        For Each lvi As ListViewItem In ListV検索.SelectedItems
            ' Memo rows are sent with their index and text. Their class column is empty, so taking
            ' this branch also keeps CInt away from that empty text.
            If lvi.SubItems(4).Text = "0" Then
                ICATer.検索表示メモ(CInt(lvi.SubItems(2).Text), lvi.Text)
            Else
                Select Case lvi.SubItems(3).Text
                    ' Detail rows pass their sequence number; entity rows, whose Seq is 0 anyway,
                    ' pass 0 explicitly.
                    Case cc_AT, cc_ID, cc_RU
                        ICATer.検索表示(CInt(lvi.SubItems(4).Text), CInt(lvi.SubItems(2).Text), CInt(lvi.SubItems(5).Text))
                    Case Else
                        ICATer.検索表示(CInt(lvi.SubItems(4).Text), 0, CInt(lvi.SubItems(5).Text))
                End Select
            End If
        Next
    End Sub

    Private Sub Btn検索_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn検索.Click
        ' After searching, the term is moved to the front of the history and the combo is rebuilt
        ' with it first.
        If Cmb検索語.Text <> "" Then
            set_listAll(Cmb検索語.Text)
            sav_Cmb検索語(Cmb検索語.Text)
            reset_Cmb検索語(Cmb検索語.Text)
        End If
    End Sub

    Private Sub Form検索_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Keeps the list filling the client area, leaving 20 pixels of width and 90 of height for
        ' margins and the other controls.
        ListV検索.Width = Me.ClientSize.Width - 20
        ListV検索.Height = Me.ClientSize.Height - 90
    End Sub

    ''' <summary>
    ''' When the button takes focus, the history is reloaded and focus goes back to the combo. The
    ''' button becomes the AcceptButton, so Enter runs the search.
    ''' </summary>
    Private Sub Btn検索_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn検索.Enter
        reset_Cmb検索語("")
        Cmb検索語.Focus()
        Me.AcceptButton = Me.Btn検索
    End Sub

    Private Sub Cmb検索語_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb検索語.SelectedIndexChanged
        ' Picking a history entry searches it at once and moves it to the front of the stored
        ' history. The combo items are not rebuilt here, so their order updates on the next
        ' reload.
        set_listAll(CStr(Cmb検索語.SelectedItem))
        sav_Cmb検索語(CStr(Cmb検索語.SelectedItem))
    End Sub

    Private Sub reset_Cmb検索語(ByVal cdt As String)
        ' Unbinding comes first because Items cannot be changed while DataSource is set.
        Cmb検索語.DataSource = Nothing     ' データバインドを外す
        Cmb検索語.Items.Clear()            ' ComboBox の表示をクリア

        If cdt <> "" Then
            Cmb検索語.Items.Add(cdt)
        End If

        ' The given term is listed first, then every history entry except it, so it never appears
        ' twice; e.g. history {"b","a"} with cdt "a" gives "a","b". c検索文字 must already be an
        ' array, since Length is read without a Nothing check.
        If 0 < ICATer.c検索文字.Length Then
            Dim i0 As Integer
            For i0 = 0 To ICATer.c検索文字.Length - 1
                If ICATer.c検索文字(i0) <> cdt Then
                    Cmb検索語.Items.Add(ICATer.c検索文字(i0))
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Moves cdt to index 0 of the history and shifts the entries before it down by one. Found at
    ''' n: entries 0..n-1 shift, e.g. {"x","y","z"} saving "y" gives {"y","x","z"}. Not found: the
    ''' array grows by one and every entry shifts, e.g. saving "w" gives {"w","x","y","z"}.
    ''' </summary>
    Private Sub sav_Cmb検索語(ByVal cdt As String)
        Dim i As Integer
        Dim n As Integer = -1

        Dim ni As Integer = ICATer.c検索文字.Length - 1

        For i = 0 To ni
            If ICATer.c検索文字(i) = cdt Then
                n = i
                Exit For
            End If
        Next

        If n = -1 Then
            ni = ni + 1
            n = ni
            ReDim Preserve ICATer.c検索文字(ni)
        End If

        For i = n To 1 Step -1
            ICATer.c検索文字(i) = ICATer.c検索文字(i - 1)
        Next

        ICATer.c検索文字(0) = cdt
    End Sub

    Private Sub Btn全選択_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn全選択.Click
        reset_ckb(True)
    End Sub

    Private Sub Btn全解除_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn全解除.Click
        reset_ckb(False)
    End Sub
    ''' <summary>
    ''' Sets all eight scope checkboxes; exact-match mode is left as it is.
    ''' </summary>
    Private Sub reset_ckb(ByVal bck As Boolean)
        CkbA論理.Checked = bck
        CkbA物理.Checked = bck
        CkbA備考.Checked = bck
        CkbE論理.Checked = bck
        CkbE物理.Checked = bck
        CkbE備考.Checked = bck
        CkbE根拠.Checked = bck
        Ckbメモ.Checked = bck
    End Sub
End Class
