' Drives the real Form1 under Mono: the program's own start, clicks through PerformClick, the form's
' own Timer1 (with a shorter Interval) and hovering through the controls' MouseMove.
Public Class QuizTests

    ''' <summary>
    ''' Reads a private instance field of Form1 by reflection so the tests can check state the form
    ''' does not expose. A misspelt name makes GetField return Nothing, and the GetValue call then
    ''' throws.
    ''' </summary>
    Private Shared Function Field(form As Form1, name As String) As Object
        Return GetType(Form1).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form)
    End Function

    ''' <summary>
    ''' Builds and shows a form without going through the program's start, so each test owns its own
    ''' form and its Using block disposes it.
    ''' </summary>
    Private Shared Function Shown() As Form1
        Dim form As New Form1()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' The returned array is indexed so that button i's hover text shows number i + 1; for example,
    ''' index 12 shows (13), as the hover test checks.
    ''' </summary>
    Private Shared Function Buttons(form As Form1) As Button()
        Return Field(form, "PrefBtn")
    End Function

    ''' <summary>
    ''' Order(NowNum) is the index of the correct button for the current question. If NowNum is 0
    ''' and Order starts with 30, button 30 is right. The lookup is late-bound through Object.
    ''' </summary>
    Private Shared Function RightIndex(form As Form1) As Integer
        Return Field(form, "Order")(Field(form, "NowNum"))
    End Function

    ' Waits for the form's own timer, pumping its messages, for 10 s at the most.
    Private Shared Sub WaitUntil(done As Func(Of Boolean))
        ' Pumping messages on this thread is what lets Timer1's Tick run at all. The Assert after
        ' the loop fails the test instead of letting it hang when the condition never comes true.
        Dim deadline = Date.Now.AddSeconds(10)
        Do Until done() OrElse Date.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(2)
        Loop
        Assert.True(done())
    End Sub

    Private Shared Sub Hover(control As Control)
        ' OnMouseMove is protected, so it is invoked by reflection. This raises the control's
        ' MouseMove at point (5, 5) with no button pressed, and no real cursor is needed.
        GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(control, New Object() {New MouseEventArgs(MouseButtons.None, 0, 5, 5, 0)})
    End Sub

    Private Shared Sub AssertPermutation(form As Form1)
        ' Works on a clone so that sorting leaves the form's own Order untouched. After sorting, a
        ' valid permutation equals 0..46, so any repeated or missing index fails.
        Dim order As Byte() = CType(Field(form, "Order"), Byte()).Clone()
        Array.Sort(order)
        Assert.Equal(Enumerable.Range(0, 47).Select(Function(i) CByte(i)), order)
    End Sub

    ' Answers all 47 questions, the even-numbered ones right and the others wrong, and returns the
    ' prefectures in the order they were asked.
    Private Shared Function PlayRound(form As Form1) As Byte()
        ' A 1 ms interval makes the ticks between questions nearly immediate, so a whole round
        ' finishes well inside WaitUntil's limit.
        form.Timer1.Interval = 1
        Dim asked(46) As Byte
        For q = 0 To 46
            ' Records the right index before clicking, because the form moves on to the next
            ' question once the timer finishes.
            asked(q) = RightIndex(form)
            ' Odd questions click the next index modulo 47, which is always a different button;
            ' for example, a right answer of 46 clicks button 0. The even q values from 0 to 46
            ' give 24 right answers.
            Buttons(form)(If(q Mod 2 = 0, asked(q), (asked(q) + 1) Mod 47)).PerformClick()
            WaitUntil(Function() Not form.Timer1.Enabled)
        Next
        Return asked
    End Function

    <Fact>
    Public Sub StartOpensForm1WithTheFirstQuestion()
        ' An assertion failing inside the Idle handler would be thrown within the message loop, so
        ' it is kept here and rethrown after Invoke returns.
        Dim failure As Exception = Nothing
        Dim onIdle As EventHandler =
            Sub()
                Dim form = Application.OpenForms.OfType(Of Form1)().FirstOrDefault()
                ' Idle fires repeatedly, so the checks wait until the form exists and is visible,
                ' and run only once before the form is closed.
                If form Is Nothing OrElse Not form.Visible Then Return
                Try
                    Assert.Equal("都道府県シルエット", form.Text)
                    Assert.NotNull(form.PictureBox1.Image)
                    Assert.Equal("次のシルエットの都道府県名を答えなさい。", form.Label1.Text)
                    Assert.NotNull(form.PictureBox2.BackgroundImage)
                    Assert.Equal(ImageLayout.Stretch, form.PictureBox2.BackgroundImageLayout)
                    Assert.Equal("0", form.LblMaru.Text)
                    Assert.Equal("/0", form.LblAll.Text)
                    AssertPermutation(form)
                    Dim names As String() = Field(form, "Prefecture")
                    ' The buttons made at run time are every Button except BtnRetry. Their
                    ' TabIndex values must be exactly 0..46, one each.
                    Dim made = form.Controls.OfType(Of Button)().Where(Function(b) b IsNot form.BtnRetry).ToList()
                    Assert.Equal(Enumerable.Range(0, 47), made.Select(Function(b) b.TabIndex).OrderBy(Function(i) i))
                    For Each b In made
                        Assert.Equal(names(b.TabIndex), b.Text)
                        ' Buttons are laid out eight to a row. For example, TabIndex 9 falls in
                        ' column 1, row 1, at (74, 360).
                        Assert.Equal(New Point(12 + 62 * (b.TabIndex Mod 8), 340 + 20 * (b.TabIndex \ 8)), b.Location)
                        ' Hit-testing the button's centre must return the button itself, so no
                        ' other control covers it.
                        Assert.Same(b, form.GetChildAtPoint(New Point(b.Left + b.Width \ 2, b.Top + b.Height \ 2)))
                    Next
                Catch ex As Exception
                    failure = ex
                End Try
                form.Close()
            End Sub
        AddHandler Application.Idle, onIdle
        Try
            ' Runs the program's own entry point with an empty argument array, so the form is
            ' created exactly as the program creates it.
            GetType(Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
        Finally
            RemoveHandler Application.Idle, onIdle
        End Try
        If failure IsNot Nothing Then Throw failure
    End Sub

    <Fact>
    Public Sub RightAnswerMarksCircleAndIgnoresASecondClick()
        Using form = Shown()
            Dim right = Buttons(form)(RightIndex(form))
            Dim other = Buttons(form)((RightIndex(form) + 1) Mod 47)
            right.PerformClick()
            Assert.True(form.LblMark.Visible)
            Assert.Equal("○", form.LblMark.Text)
            Assert.Equal(Color.Red, form.LblMark.ForeColor)
            Assert.Equal(Color.Red, right.BackColor)
            Assert.Equal("1", form.LblMaru.Text)
            Assert.Equal("/1", form.LblAll.Text)

            ' A second click on the same question changes neither the mark, the other button's
            ' colour, nor either counter.
            other.PerformClick()
            Assert.Equal("○", form.LblMark.Text)
            Assert.Equal(Color.White, other.BackColor)
            Assert.Equal("1", form.LblMaru.Text)
            Assert.Equal("/1", form.LblAll.Text)
        End Using
    End Sub

    <Fact>
    Public Sub WrongAnswerMarksCrossAndShowsTheRightButton()
        Using form = Shown()
            Dim right = Buttons(form)(RightIndex(form))
            Dim wrong = Buttons(form)((RightIndex(form) + 1) Mod 47)
            wrong.PerformClick()
            Assert.Equal("×", form.LblMark.Text)
            Assert.Equal(Color.Blue, form.LblMark.ForeColor)
            Assert.Equal(Color.White, wrong.ForeColor)
            Assert.Equal(Color.Blue, wrong.BackColor)
            Assert.Equal(Color.Red, right.BackColor)
            Assert.Equal("0", form.LblMaru.Text)
            Assert.Equal("/1", form.LblAll.Text)
        End Using
    End Sub

    <Fact>
    Public Sub TwoTicksShowTheAnswerThenTheNextQuestion()
        Using form = Shown()
            ' A 100 ms interval keeps the state between the two ticks long enough to be observed.
            form.Timer1.Interval = 100
            Dim right = Buttons(form)(RightIndex(form))
            Dim wrong = Buttons(form)((RightIndex(form) + 1) Mod 47)
            wrong.PerformClick()

            ' After the first tick the mark is hidden and the image is centred instead of
            ' stretched.
            WaitUntil(Function() Not form.LblMark.Visible)
            Assert.Equal(ImageLayout.Center, form.PictureBox2.BackgroundImageLayout)
            Assert.NotNull(form.PictureBox2.BackgroundImage)

            ' Once the timer has stopped, the silhouette is stretched again and both buttons are
            ' back to black on white.
            WaitUntil(Function() Not form.Timer1.Enabled)
            Assert.Equal(ImageLayout.Stretch, form.PictureBox2.BackgroundImageLayout)
            Assert.NotNull(form.PictureBox2.BackgroundImage)
            Assert.Equal(Color.Black, wrong.ForeColor)
            Assert.Equal(Color.White, wrong.BackColor)
            Assert.Equal(Color.White, right.BackColor)

            ' The next question accepts a click, and the total reaches 2.
            Buttons(form)(RightIndex(form)).PerformClick()
            Assert.Equal("/2", form.LblAll.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EndColoursEachButtonByItsOwnResultAndThenOnlyShowsSilhouettes()
        Using form = Shown()
            Dim asked = PlayRound(form)
            For q = 0 To 46
                Dim b = Buttons(form)(asked(q))
                ' Right answers end red with black text, and wrong ones end blue with white text,
                ' each button by its own result.
                Assert.Equal(If(q Mod 2 = 0, Color.Red, Color.Blue), b.BackColor)
                Assert.Equal(If(q Mod 2 = 0, Color.Black, Color.White), b.ForeColor)
            Next
            Assert.Null(form.PictureBox2.BackgroundImage)
            Assert.True(form.BtnRetry.Visible)
            Assert.Equal("24", form.LblMaru.Text)
            Assert.Equal("/47", form.LblAll.Text)

            ' After the round ends, a click still shows an image but starts no timer, shows no
            ' mark and counts nothing.
            Buttons(form)(5).PerformClick()
            Assert.NotNull(form.PictureBox2.BackgroundImage)
            Assert.False(form.Timer1.Enabled)
            Assert.False(form.LblMark.Visible)
            Assert.Equal("/47", form.LblAll.Text)
        End Using
    End Sub

    <Fact>
    Public Sub RetryStartsANewRound()
        Using form = Shown()
            PlayRound(form)
            ' Retry clears the counters, the colours and the end state, and draws a new
            ' permutation.
            form.BtnRetry.PerformClick()
            Assert.False(form.BtnRetry.Visible)
            Assert.Equal("0", form.LblMaru.Text)
            Assert.Equal("/0", form.LblAll.Text)
            ' Every one of the 47 buttons is back to black on white.
            Assert.All(Buttons(form), Sub(b) Assert.Equal({Color.Black, Color.White}, {b.ForeColor, b.BackColor}))
            Assert.NotNull(form.PictureBox2.BackgroundImage)
            Assert.Equal(ImageLayout.Stretch, form.PictureBox2.BackgroundImageLayout)
            AssertPermutation(form)

            form.Timer1.Interval = 100
            ' The new round scores and ticks like the first, which shows that the timer and
            ' counters were reset.
            Buttons(form)(RightIndex(form)).PerformClick()
            Assert.Equal("1", form.LblMaru.Text)
            Assert.Equal("/1", form.LblAll.Text)
            WaitUntil(Function() Not form.LblMark.Visible)
            Assert.Equal(ImageLayout.Center, form.PictureBox2.BackgroundImageLayout)
        End Using
    End Sub

    <Fact>
    Public Sub HoverShowsThePrefectureAndTheFormClearsIt()
        Using form = Shown()
            Hover(Buttons(form)(12))
            Assert.Equal("都道府県情報 ： 東京都(13)  都庁所在地 : 東京(新宿区)", form.InfoLabel.Text)
            ' Moving over the form itself, outside any button, empties InfoLabel.
            Hover(form)
            Assert.Equal("", form.InfoLabel.Text)
        End Using
    End Sub

    ''' <summary>
    ''' These cases cover the zero-padded number around its one-to-two-digit edge (index 8 shows 09,
    ''' index 9 shows 10), together with each kind of office word.
    ''' </summary>
    <Theory>
    <InlineData(0, "都道府県情報 ： 北海道(01)  道庁所在地 : 札幌市")>
    <InlineData(8, "都道府県情報 ： 栃木県(09)  県庁所在地 : 宇都宮市")>
    <InlineData(9, "都道府県情報 ： 群馬県(10)  県庁所在地 : 前橋市")>
    <InlineData(25, "都道府県情報 ： 京都府(26)  府庁所在地 : 京都市")>
    <InlineData(26, "都道府県情報 ： 大阪府(27)  府庁所在地 : 大阪市")>
    Public Sub HoverPicksTheOfficeNameAndPadsTheNumber(index As Integer, expected As String)
        Using form = Shown()
            Hover(Buttons(form)(index))
            Assert.Equal(expected, form.InfoLabel.Text)
        End Using
    End Sub

End Class
