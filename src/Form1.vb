''' <summary>
''' A prefecture quiz: the form builds 47 prefecture buttons in a grid, shuffles the question order,
''' and shows one prefecture image at a time from ImgListPref. A button click scores the answer,
''' colours the buttons and starts Timer1. Timer1 then ticks twice per question: the first tick
''' shows the ImgListAns image, and the second advances NowNum, shows the next question and stops
''' itself. SelectAble shuts out clicks between an answer and the next question. After the last
''' question, every button is coloured by its result and BtnRetry reshuffles and restarts.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' One index serves Prefecture, City, PrefBtn, Answer, button TabIndex and both image lists, so
    ''' all of them must keep the same order.
    ''' </summary>
    Private Prefecture() As String = New String() {"北海道", "青森県", "岩手県", "宮城県", "秋田県", _
                                                    "山形県", "福島県", "茨城県", "栃木県", "群馬県", _
                                                    "埼玉県", "千葉県", "東京都", "神奈川県", "新潟県", _
                                                    "富山県", "石川県", "福井県", "山梨県", "長野県", _
                                                    "岐阜県", "静岡県", "愛知県", "三重県", "滋賀県", _
                                                    "京都府", "大阪府", "兵庫県", "奈良県", "和歌山県", _
                                                    "鳥取県", "島根県", "岡山県", "広島県", "山口県", _
                                                    "徳島県", "香川県", "愛媛県", "高知県", "福岡県", _
                                                    "佐賀県", "長崎県", "熊本県", "大分県", "宮崎県", _
                                                    "鹿児島県", "沖縄県"}
    '都道府県リスト

    Private City() As String = New String() {"札幌市", "青森市", "盛岡市", "仙台市", "秋田市", _
                                             "山形市", "福島市", "水戸市", "宇都宮市", "前橋市", _
                                             "さいたま市", "千葉市", "東京(新宿区)", "横浜市", "新潟市", _
                                             "富山市", "金沢市", "福井市", "甲府市", "長野市", _
                                             "岐阜市", "静岡市", "名古屋市", "津市", "大津市", _
                                             "京都市", "大阪市", "神戸市", "奈良市", "和歌山市", _
                                             "鳥取市", "松江市", "岡山市", "広島市", "山口市", _
                                             "徳島市", "高松市", "松山市", "高知市", "福岡市", _
                                             "佐賀市", "長崎市", "熊本市", "大分市", "宮崎市", _
                                             "鹿児島市", "那覇市"}
    '庁所在地リスト

    Private Answer(46) As Boolean
    '正解を保持するリスト
    Private Order(46) As Byte
    '出題順のリスト
    Private PrefBtn(46) As Button
    '都道府県ボタンを正解番号丁度に配置(番号-1)

    Private NowNum As Byte
    '今何問目か
    Private SelectAble As Boolean
    '選択可能かを保持する変数
    Private Selected As Byte
    '選択された番号を保持する変数
    Private RightAns As Byte
    '答えを保持する変数
    Private EndGame As Boolean
    '終了ならTrue
    Private Maru As Byte
    '正解数を保持する
    Private All As Byte
    '何問目まで答えたかを保持する

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Static, so it survives between ticks. True means this is the first tick after an answer
        ' (reveal it); False means move to the next question.
        Static Statetrg As Boolean = True
        If Statetrg Then
            LblMark.Visible = False

            PictureBox2.BackgroundImageLayout = ImageLayout.Center
            PictureBox2.BackgroundImage = ImgListAns.Images(Order(NowNum))
        Else
            NowNum += 1

            ' NowNum becomes 47 after the 47th question. Statetrg is reset here because the Return
            ' skips the toggle at the end of the method.
            If NowNum > 46 Then
                Statetrg = True
                ' Removes the last answer's highlight before the final colouring.
                PrefBtn(Selected).ForeColor = Color.Black
                PrefBtn(Selected).BackColor = Color.White
                PrefBtn(RightAns).BackColor = Color.White

                PictureBox2.BackgroundImageLayout = ImageLayout.Stretch
                PictureBox2.BackgroundImage = Nothing

                Timer1.Enabled = False

                '終了処理
                Dim EndCnt As Byte = 0
                ' Covers all indices 0 to 46: red if that prefecture was answered correctly, blue
                ' otherwise.
                Do
                    If Answer(EndCnt) Then
                        PrefBtn(EndCnt).BackColor = Color.Red
                    Else
                        PrefBtn(EndCnt).ForeColor = Color.White
                        PrefBtn(EndCnt).BackColor = Color.Blue
                    End If
                    EndCnt += 1
                Loop While Not EndCnt > 46
                'すべてをチェック

                EndGame = True
                BtnRetry.Visible = True
                Return
            End If

            PictureBox2.BackgroundImageLayout = ImageLayout.Stretch
            PictureBox2.BackgroundImage = ImgListPref.Images(Order(NowNum))

            ' The timer stays off until the next click re-enables it.
            Timer1.Enabled = False
            '１問ごとにタイマーリセット


            PrefBtn(Selected).ForeColor = Color.Black
            PrefBtn(Selected).BackColor = Color.White
            PrefBtn(RightAns).BackColor = Color.White
            ' Reopens answering only after the next question is showing.
            SelectAble = True
        End If
        ' Alternates between the two phases, so each answer takes exactly two ticks.
        Statetrg = Not Statetrg
    End Sub
    '１問ごとに行う処理

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim i As Byte
        For i = 0 To 46
            Order(i) = i
        Next
        '順番指定
        Randomize()
        ' Swaps each slot with a random slot in 0 to 46. Rnd is below 1, so Int(Rnd * 47) tops out
        ' at 46; for example, Rnd 0.5 gives 23.
        For i = 0 To 46
            Dim Temp As Byte = Order(i)
            Dim Random As Byte = Int(Rnd() * 47)
            Order(i) = Order(Random)
            Order(Random) = Temp
        Next
        'シャッフル
        Dim Column, Row As Byte
        For Column = 0 To 7
            For Row = 0 To 5

                ' The 8 by 6 grid has 48 cells but there are only 47 prefectures, so the cell for
                ' index 47 is skipped.
                If Column = 7 And Row = 5 Then
                    Continue For
                End If
                '沖縄の次の枠はスキップ

                Dim Button As New Button
                ' The index runs along each row: Column 2, Row 1 gives 2 + 8 = 10, drawn at Left
                ' 136, Top 360. Click and hover handlers rely on TabIndex being the prefecture
                ' index.
                Button.TabIndex = Column + (8 * Row)
                Button.Width = 60
                Button.Height = 20
                Button.Text = Prefecture(Column + (8 * Row))
                ' Buttons are 60 wide on a 62 pitch, and stacked 20 high with no vertical gap.
                Button.Top = 340 + (20 * Row)
                Button.Left = 12 + (62 * Column)
                PrefBtn(Column + (8 * Row)) = Button
                AddHandler Button.Click, AddressOf PrefBtn_Click
                AddHandler Button.MouseMove, AddressOf PrefBtn_MouseMove
                Me.Controls.Add(Button)

            Next
        Next
        '都道府県ボタンの生成

        PictureBox2.BackgroundImageLayout = ImageLayout.Stretch
        ' NowNum is still 0 here, so this shows the first shuffled question.
        PictureBox2.BackgroundImage = ImgListPref.Images(Order(NowNum))
        '出題

        SelectAble = True

    End Sub
    '初期化処理

    Private Sub PrefBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' After the game ends, a click only shows that prefecture's image for review. SelectAble
        ' stays False then, so nothing is scored.
        If EndGame Then
            PictureBox2.BackgroundImage = ImgListPref.Images.Item(sender.TabIndex)
        End If

        If SelectAble Then
            Selected = sender.TabIndex
            ' Kept so Timer1 can clear the correct button's highlight later.
            RightAns = Order(NowNum)

            ' Blocks further clicks until Timer1's second tick.
            SelectAble = False

            PictureBox2.BackgroundImage = Nothing

            If sender.TabIndex = Order(NowNum) Then
                LblMark.Visible = True
                LblMark.ForeColor = Color.Red
                LblMark.Text = "○"

                PrefBtn(Selected).BackColor = Color.Red

                ' Stored by prefecture index rather than question number, so the final colouring
                ' lines up with PrefBtn.
                Answer(Order(NowNum)) = True

                Maru += 1
                All += 1
            Else
                LblMark.Visible = True
                LblMark.ForeColor = Color.Blue
                LblMark.Text = "×"
                '×を表示

                PrefBtn(Selected).ForeColor = Color.White
                PrefBtn(Selected).BackColor = Color.Blue
                '指定選択肢を青
                PrefBtn(RightAns).BackColor = Color.Red
                '正解を赤
                All += 1
                Answer(Order(NowNum)) = False
            End If
            '○×表示処理とラベル情報処理

            LblMaru.Text = Maru
            ' For example, after three answers this shows "/3".
            LblAll.Text = "/" + CType(All, String)

            ' Starts the two-tick reveal-then-advance sequence.
            Timer1.Enabled = True
            'タイマー有効化
        End If

    End Sub
    '都道府県ボタンがクリックされた際の処理

    Private Sub BtnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnRetry.Click
        BtnRetry.Visible = False
        Dim i As Byte
        ' Resets every button's colours and rebuilds the identity order before reshuffling, the
        ' same way Form1_Load does.
        For i = 0 To 46
            Order(i) = i
            PrefBtn(i).BackColor = Color.White
            PrefBtn(i).ForeColor = Color.Black
        Next
        '順番指定
        Randomize()
        For i = 0 To 46
            Dim Temp As Byte = Order(i)
            Dim Random As Byte = Int(Rnd() * 47)
            Order(i) = Order(Random)
            Order(Random) = Temp
        Next
        'シャッフル


        NowNum = 0

        ' Answer is not cleared, but every entry is overwritten during the next game because each
        ' prefecture is asked once.
        SelectAble = True
        EndGame = False
        Maru = 0
        All = 0
        '一問めから再開処理

        LblMaru.Text = Maru
        LblAll.Text = "/" + CType(All, String)

        PictureBox2.BackgroundImageLayout = ImageLayout.Stretch
        ' Shows the first question of the new shuffle.
        PictureBox2.BackgroundImage = ImgListPref.Images(Order(NowNum))
        '出題

    End Sub
    'リトライボタンがクリックされた際の処理

    Private Sub PrefBtn_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Dim Suffix As String = ""  '２文字目
        ' Cases 0, 12, 25 and 26 are the prefectures whose names end in 道, 都 or 府; Suffix begins
        ' the label before 庁所在地.
        Select Case sender.TabIndex
            Case 0
                Suffix = "道"
            Case 12
                Suffix = "都"
            Case 25
                Suffix = "府"
            Case 26
                Suffix = "府"
            Case Else
                Suffix = "県"
        End Select

        Dim Number As String = ""
        ' Zero-pads the 1-based number: index 4 gives "05" and index 12 gives "13".
        If sender.TabIndex + 1 < 10 Then
            Number = "0" & (sender.TabIndex + 1)
        Else
            Number = sender.TabIndex + 1
        End If
        ' For index 12 this gives "都道府県情報 ： 東京都(13)  都庁所在地 : 東京(新宿区)".
        InfoLabel.Text = "都道府県情報 ： " & Prefecture(sender.TabIndex) & "(" & Number & ")  " & Suffix & "庁所在地 : " & City(sender.TabIndex)
    End Sub
    '都道府県ボタンにマウスオーバーした際の表示

    Private Sub Form1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        ' Moving the cursor over the form background, off any button, clears the info text.
        InfoLabel.Text = ""
    End Sub
    '一般的な所にマウスオーバーした場合は表示リセット

End Class
