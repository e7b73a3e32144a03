' Default instances (My.Forms) belong to one thread, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module 共通
    ''' <summary>
    ''' The program's default instances (My.Forms).
    ''' </summary>
    Function 画面() As Global.WindowsApplication1.My.MyProject.MyForms
        Return Global.WindowsApplication1.My.MyProject.Forms
    End Function

    ''' <summary>
    ''' A fresh main window, shown through the program's own default instance.
    ''' </summary>
    Function new_ICATer() As ICATer
        画面.Form検索 = Nothing
        画面.Form物理チェック一覧 = Nothing
        画面.ICATer = Nothing
        Dim f As ICATer = 画面.ICATer
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Runs act once, when the modal dialog f is up and its message loop waits for the user.
    ''' </summary>
    Sub on_Shown(ByVal f As Form, ByVal act As Action)
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                If Not f.Visible Then Exit Sub
                RemoveHandler Application.Idle, h
                act()
            End Sub
        AddHandler Application.Idle, h
    End Sub

    ''' <summary>
    ''' Raises a mouse event on c as a user's click would, through its protected On method.
    ''' </summary>
    Sub raise_Mouse(ByVal c As Control, ByVal cEvent As String, ByVal p As Point, Optional ByVal nClick As Integer = 1)
        GetType(Control).GetMethod("On" & cEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(c, {New MouseEventArgs(MouseButtons.Left, nClick, p.X, p.Y, 0)})
    End Sub

    Sub raise_Click(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Adds a box through the menu and Formプロパティ: name, identifier, and attributes a line each.
    ''' </summary>
    Function add_箱(ByVal f As ICATer, ByVal c名 As String, ByVal cID As String, ByVal c属性 As String) As Integer
        on_Shown(画面.Formプロパティ,
            Sub()
                With 画面.Formプロパティ
                    .Txt名称.Text = c名
                    .Textメモ.Text = c属性
                    .Btn反映.PerformClick()
                    .Txtアイデン.Text = cID
                    If cID <> "" Then .Btn反映I.PerformClick()
                    .BtnOK.PerformClick()
                End With
            End Sub)
        f.Menuエンティティ追加.PerformClick()
        Return f.n_箱
    End Function
End Module

Module 入力
    ''' <summary>
    ''' Answers the next InputBox or message box with c and OK, once it is up.
    ''' </summary>
    Sub answer_InputBox(Optional ByVal c As String = "")
        Dim h As EventHandler = Nothing
        h = Sub(s, e)
                Dim fm As Form = Application.OpenForms(Application.OpenForms.Count - 1)
                If Not fm.Modal Then Exit Sub
                RemoveHandler Application.Idle, h
                For Each ctl As Control In fm.Controls
                    If TypeOf ctl Is TextBox Then ctl.Text = c
                Next
                fm.AcceptButton.PerformClick()
            End Sub
        AddHandler Application.Idle, h
    End Sub
End Module
