Partial Public Class Form81
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one 60-item set from TextBox1, TextBox2 and TextBox3, in that order. Each box is
    ''' fully handled before the next is checked: validate, load, copy, draw. A later box that fails
    ''' therefore leaves the earlier slots already filled and drawn. monst, stkota, miti, mkota,
    ''' pic, img4 and img5 are overwritten by every load. Only mondai, monkotas, monstkota and
    ''' moniti keep all three sets side by side.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click

        ' This test only catches an exactly empty box. Text made only of spaces is not "" and goes
        ' on to the range test. No array or drawing surface has been touched yet at this point.
        If TextBox1.Text = "" Then
            ' MessageBox.Show is modal, so the handler waits here until the user dismisses the
            ' message. The vbCr joins split the text over three lines. Only after that does Exit
            ' Sub leave, with every array and drawing surface as it was.
            MessageBox.Show("数値が入力されていません。" & vbCr &
            "101～12,201～12,301～12,401～412,501～512," & vbCr &
             "601～612の数字を入力して下さい。")
            ' An empty box exits without clearing or focusing it. The out-of-range path below does
            ' both.
            Exit Sub
        Else
        End If
        ' Text that is not a whole number counts as 0, which no range below takes.
        Dim value As Integer
        ' TryParse returns False for text that is not a whole Integer. So "abc", "1.5" and
        ' "99999999999" (past Integer.MaxValue) all become 0 here. "-101" parses to -101. Each of
        ' these values later fails every range and reaches the innermost Else with its rejection
        ' message.
        If Not Integer.TryParse(TextBox1.Text, value) Then value = 0
        ' Each accepted range has an empty Then branch, so a match drops out of the whole nest and
        ' execution goes on to the load below. For "107", 107 lies within 101–112, so this first
        ' test is true and the other five tests are never reached.
        If value >= 101 And value <= 112 Then
        Else
            ' Reached only when the value is outside 101–112. For "150", the first test failed and
            ' this one fails as well, so checking moves one level deeper. VB's And evaluates both
            ' comparisons, which is harmless for plain Integer comparisons.
            If value >= 201 And value <= 212 Then
            Else
                ' The six ranges do not overlap, so the order in which they are tested does not
                ' change which values pass. Only values in the gaps fall through every level, for
                ' example 113–200, 213–300 or anything below 101.
                If value >= 301 And value <= 312 Then
                Else
                    ' For "409", the tests for chapters 1 to 3 fail and this test is true, so
                    ' control leaves the nest here and skips the tests for chapters 5 and 6.
                    If value >= 401 And value <= 412 Then
                    Else
                        ' For "512", the tests for chapters 1 to 4 fail and this range accepts it.
                        ' "500" fails here because the range starts at 501, and it fails 601–612
                        ' as well.
                        If value >= 501 And value <= 512 Then
                        Else
                            ' This is the last range. Values above 612, such as 613 or 700, fail
                            ' here and take the Else below. So does the 0 produced by unparseable
                            ' text.
                            If value >= 601 And value <= 612 Then
                            Else
                                ' The message lists the accepted ranges and the keys the box is
                                ' meant to take.
                                MessageBox.Show("101～12,201～12,301～12,401～412,501～512" & vbCr &
                                "601～612の数字を入力して下さい。" & vbCr & "使用できるkeyは0～9とBSです。")
                                ' The rejected text is cleared and focus returns to the box, so
                                ' the user can type a new code directly.
                                TextBox1.Text = ""
                                TextBox1.Focus()
                                ' This exit happens before the first FillRectangle, so nothing has
                                ' been cleared or drawn. The combined arrays still hold whatever
                                ' an earlier click put in them.
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If

        ' idx is the single counter for every copy loop in this handler. Each For statement resets
        ' it to 1, so the 21 left behind when a loop finishes never carries into the next loop.
        Dim idx As Integer
        ' pg is cleared over 600×600 before the first load. It is cleared again after each set's
        ' pic is drawn, so every load starts with pg white.
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' The Select below matches on exactly what the user typed, not on the parsed value, so two
        ' spellings of the same number can behave differently.
        Dim st As String = TextBox1.Text
        ' The Case labels compare the raw text, not the parsed number. Text that parses into range
        ' but is written differently passes the checks above yet matches no Case. Examples are "
        ' 101", "+101" and "0101". In that case no loader runs, and monst, stkota, miti, mkota,
        ' pic, img4 and img5 keep what the previous load left.
        Select Case st
            ' The hundreds digit picks the chapter screen and the last two digits pick its monN
            ' loader; for example "407" calls Form41.mon7. The loader must run before the copy
            ' loop, which reads the chapter screen's arrays as the loader left them.
            Case "101"
                ' The loader runs on the Form11 default instance before any of its arrays are
                ' read. Without this call, the loop below would copy whatever Form11's arrays held
                ' from an earlier call or an earlier click.
                Form11.mon1()
                ' Copies items 1–20 into this form's working arrays, so each chapter screen's
                ' arrays must hold index 20. Copying four arrays in one loop keeps the entries for
                ' one item at the same index.
                For idx = 1 To 20
                    ' Only indices 1 to 20 of the source arrays are read. Index 0, and any index
                    ' above 20, is ignored, so anything a loader writes outside 1–20 never reaches
                    ' this form.
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    ' mkota is the last of the four arrays in the body. The body has no
                    ' conditions, so a matched Case overwrites all 20 indices of every working
                    ' array, whatever the previous load left there.
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                ' Each matched Case replaces pic, img4 and img5 together. The three pictures
                ' therefore come from the same loader as the 20 items just copied.
                pic = Form11.pic
                img4 = Form11.img4
                ' Nothing is drawn inside the Select. All drawing waits until after End Select, so
                ' the chosen Case only decides which pictures get drawn.
                img5 = Form11.img5
            ' "102" matches only those exact three characters. "1020" and "10 2" are already
            ' rejected by the range test, while "0102" passes it (it parses as 102) but lands in
            ' no Case.
            Case "102"
                Form11.mon2()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' Select Case stops at the first Case that matches. Each of the 72 listed codes (six
            ' chapters of twelve) therefore runs exactly one loader for this box.
            Case "103"
                Form11.mon3()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' The twelve chapter-1 Cases differ only in which monN they call. The copy loop and
            ' the three picture reads are identical in all of them.
            Case "104"
                Form11.mon4()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "105"
                Form11.mon5()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "106"
                Form11.mon6()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "107"
                Form11.mon7()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "108"
                Form11.mon8()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' Suffixes 01 to 09 map to mon1 to mon9, with no zero in the method name. "109" calls
            ' mon9.
            Case "109"
                Form11.mon9()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' "110" is compared as a whole string, so it can never match the "101" Case. Its
            ' suffix 10 selects mon10.
            Case "110"
                Form11.mon10()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "111"
                Form11.mon11()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' This is the last code of chapter 1. "113" never gets this far, because the range
            ' test has already rejected it.
            Case "112"
                Form11.mon12()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' Chapter 2 codes 201–212 call Form21.mon1 through mon12 in order.
            Case "201"
                ' Chapter 2 reads from Form21. Its arrays are read at indices 1–20, just as
                ' Form11's are, so Form21's arrays must reach index 20 as well.
                Form21.mon1()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                ' From this Case on, pic, img4 and img5 are read from Form21 instead of Form11.
                ' The drawing after End Select uses whichever pictures the matched Case left.
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "202"
                Form21.mon2()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "203"
                Form21.mon3()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "204"
                Form21.mon4()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "205"
                Form21.mon5()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "206"
                Form21.mon6()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "207"
                Form21.mon7()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "208"
                Form21.mon8()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "209"
                Form21.mon9()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            ' Codes 210 to 212 are the only chapter-2 codes whose suffix is 10 or more. They call
            ' mon10 to mon12.
            Case "210"
                Form21.mon10()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "211"
                Form21.mon11()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "212"
                Form21.mon12()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            ' Chapter 3 codes 301–312 call Form31.mon1 through mon12 in order.
            Case "301"
                ' For "301", Form31.mon1 runs, and then Form31's four arrays and three pictures
                ' are read in the same pattern as every other chapter.
                Form31.mon1()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "302"
                Form31.mon2()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "303"
                Form31.mon3()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "304"
                Form31.mon4()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "305"
                Form31.mon5()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "306"
                Form31.mon6()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "307"
                Form31.mon7()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "308"
                Form31.mon8()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "309"
                Form31.mon9()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "310"
                Form31.mon10()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "311"
                Form31.mon11()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "312"
                Form31.mon12()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            ' Chapter 4 codes 401–412 call Form41.mon1 through mon12 in order.
            Case "401"
                ' For "401", the range tests reached 401–412 before accepting the value. Once the
                ' value has passed, the Select finds this Case by its text alone.
                Form41.mon1()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "402"
                Form41.mon2()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "403"
                Form41.mon3()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "404"
                Form41.mon4()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "405"
                Form41.mon5()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "406"
                Form41.mon6()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "407"
                Form41.mon7()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "408"
                Form41.mon8()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "409"
                Form41.mon9()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "410"
                Form41.mon10()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "411"
                Form41.mon11()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "412"
                Form41.mon12()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            ' Chapter 5 codes 501–512 call Form51.mon1 through mon12 in order.
            Case "501"
                ' Form51's arrays are read only after mon1 returns. No Try block surrounds this
                ' handler's code, so an exception raised by a loader leaves the handler at once,
                ' and the copy, the drawing and the screen openings below do not run.
                Form51.mon1()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "502"
                Form51.mon2()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "503"
                Form51.mon3()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "504"
                Form51.mon4()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "505"
                Form51.mon5()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "506"
                Form51.mon6()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "507"
                Form51.mon7()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "508"
                Form51.mon8()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "509"
                Form51.mon9()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "510"
                Form51.mon10()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "511"
                Form51.mon11()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "512"
                Form51.mon12()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            ' "601" is the first code of chapter 6. It reads Form61, the last of the six chapter
            ' screens this handler uses.
            Case "601"
                Form61.mon1()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            ' Chapter 6 codes 602–612 call Form61.mon2 through mon12 in order.
            Case "602"
                Form61.mon2()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "603"
                Form61.mon3()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "604"
                Form61.mon4()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "605"
                Form61.mon5()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "606"
                Form61.mon6()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "607"
                Form61.mon7()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "608"
                Form61.mon8()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "609"
                Form61.mon9()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "610"
                Form61.mon10()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "611"
                Form61.mon11()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "612"
                Form61.mon12()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                ' This is the last Case of the first Select. There is no Case Else, so text that
                ' passed the range test but matched nothing produces no message. The handler goes
                ' on to copy and draw from the unchanged working arrays.
                img5 = Form61.img5
        End Select
        ' The first set fills indices 1–20 of the combined arrays; index 0 is never written here.
        ' Slots are positional: the order of the three boxes decides which 20 items come first,
        ' second and third.
        For idx = 1 To 20
            mondai(idx) = monst(idx)
            ' monkotas takes mkota and monstkota takes stkota. The pairs mondai←monst,
            ' monkotas←mkota, monstkota←stkota and moniti←miti are repeated unchanged for slots 2
            ' and 3.
            monkotas(idx) = mkota(idx)
            ' Example: with TextBox1 = "101", monstkota(5) ends up holding what Form11.stkota(5)
            ' held after mon1 ran, reached here through stkota(5).
            monstkota(idx) = stkota(idx)
            ' moniti is written last. After this loop slot 1 is complete, and no later step in
            ' this click writes indices 1–20 again.
            moniti(idx) = miti(idx)
        Next idx
        ' Set 1's img5 goes to g51, set 2's to g52 and set 3's to g53. The suffix numbers follow
        ' the slot, as c1/c2/c3 do for pic and k1/k2/k3 for img4.
        g51.DrawImage(img5, 0, 0)
        ' g5 is filled white over 1300×600, a wider area than the 600×600 fills used for pg and
        ' g4. The fill runs after the image has been drawn into the slot, and before the next set
        ' is loaded.
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)

        ' Set 1's pic goes to g4c1, and then pg is wiped for the next load.
        g4c1.DrawImage(pic, 0, 0)
        ' After this fill, set 1's pic remains only on g4c1. pg is white again before the second
        ' Select starts.
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' Set 1's img4 goes to g4k1, and then g4 is wiped for the next load.
        g4k1.DrawImage(img4, 0, 0)
        ' All three clears for set 1 run before TextBox2 is examined. An early exit on box 2
        ' therefore leaves g5, pg and g4 white, with g51, g4c1 and g4k1 already drawn.
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' TextBox2 is only checked after set 1 has been loaded, copied into indices 1–20 and
        ' drawn. An empty box exits with slot 1 already filled, and neither Form82 nor Form83 is
        ' reopened.
        If TextBox2.Text = "" Then
            ' This message has the same text as the empty-box message for TextBox1. It neither
            ' clears TextBox2 nor moves focus to it.
            MessageBox.Show("数値が入力されていません。" & vbCr &
            "101～12,201～12,301～12,401～412,501～512," & vbCr &
             "601～612の数字を入力して下さい。")
            ' This exit skips Form82 and Form83 but keeps all of set 1's work. The next click
            ' loads, copies and draws set 1 again from the start before it reaches box 2.
            Exit Sub
        Else
        End If
        ' This is the same range test as for TextBox1. If it fails, TextBox2 is cleared and
        ' focused while slot 1 stays filled. The same code may be entered in two boxes: its loader
        ' then runs twice and the same 20 items fill two slots.
        If Not Integer.TryParse(TextBox2.Text, value) Then value = 0
        ' value still holds set 1's number until the TryParse above runs. TryParse writes its out
        ' argument whether it succeeds or not (0 on failure), so no number from TextBox1 can leak
        ' into these tests.
        If value >= 101 And value <= 112 Then
        Else
            ' For "150" in TextBox2, the first test failed and this one fails too. The checks go
            ' on exactly as they did for TextBox1.
            If value >= 201 And value <= 212 Then
            Else
                ' For "305" in TextBox2, the first two tests fail and this one is true, so control
                ' leaves the nest and goes on to the second Select.
                If value >= 301 And value <= 312 Then
                Else
                    ' For "0" in TextBox2, or for text that cannot be parsed, every test from here
                    ' on fails, ending in the rejection message.
                    If value >= 401 And value <= 412 Then
                    Else
                        ' The range boundaries are inclusive. "501" and "512" both pass here,
                        ' while "500" and "513" both fail.
                        If value >= 501 And value <= 512 Then
                        Else
                            ' Values between ranges, such as 413 or 550, fail this last test and
                            ' reach the message below.
                            If value >= 601 And value <= 612 Then
                            Else
                                MessageBox.Show("101～12,201～12,301～12,401～412,501～512" & vbCr &
                                "601～612の数字を入力して下さい。" & vbCr & "使用できるkeyは0～9とBSです。")
                                ' Only TextBox2 is cleared. TextBox1 keeps its valid code, so
                                ' correcting box 2 and clicking again reloads set 1 as well.
                                TextBox2.Text = ""
                                TextBox2.Focus()
                                ' This exit happens with slot 1 filled and drawn and with pg, g4
                                ' and g5 white. mondai(21–60) still hold whatever an earlier click
                                ' left there.
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' If st1 passes the range test but matches no Case, for example "+205", the working arrays
        ' still hold set 1's items. Indices 21–40 then receive the same 20 items as 1–20, and g52
        ' receives set 1's img5.
        Dim st1 As String
        ' TextBox2.Text is read again here rather than reusing value, so the match below is on the
        ' exact typed text.
        st1 = TextBox2.Text
        ' The code-to-loader mapping is the same as for the first box, including the exact-text
        ' match. Only the offset used after the Select differs.
        Select Case st1
            ' If TextBox1 also held "101", Form11.mon1 runs a second time here. Slot 1 is not
            ' rewritten, because the loop after this Select writes only indices 21–40.
            Case "101"
                ' The loader call again comes before the reads. Form11's arrays are refilled by
                ' this call before being copied into the working arrays a second time in this
                ' click.
                Form11.mon1()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "102"
                Form11.mon2()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "103"
                Form11.mon3()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "104"
                Form11.mon4()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "105"
                Form11.mon5()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "106"
                Form11.mon6()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' Example for box 2: "107" runs Form11.mon7, and its item 1 later lands at mondai(21).
            Case "107"
                Form11.mon7()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "108"
                Form11.mon8()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "109"
                Form11.mon9()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "110"
                Form11.mon10()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "111"
                Form11.mon11()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "112"
                Form11.mon12()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' The first chapter-2 code for box 2. It calls Form21.mon1, exactly as the first box's
            ' "201" Case does.
            Case "201"
                Form21.mon1()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "202"
                Form21.mon2()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "203"
                Form21.mon3()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "204"
                Form21.mon4()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "205"
                Form21.mon5()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "206"
                Form21.mon6()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            ' Example for box 2: "207" runs Form21.mon7, and its item 10 later lands at
            ' mondai(30).
            Case "207"
                Form21.mon7()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "208"
                Form21.mon8()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "209"
                Form21.mon9()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "210"
                Form21.mon10()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "211"
                Form21.mon11()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "212"
                Form21.mon12()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            ' Chapter 3 for box 2 reads Form31, with the same twelve codes as in the first Select.
            Case "301"
                Form31.mon1()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "302"
                Form31.mon2()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "303"
                Form31.mon3()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "304"
                Form31.mon4()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "305"
                Form31.mon5()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "306"
                Form31.mon6()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            ' Example for box 2: "307" runs Form31.mon7, and its item 20 later lands at
            ' mondai(40), the last index of slot 2.
            Case "307"
                Form31.mon7()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "308"
                Form31.mon8()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "309"
                Form31.mon9()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "310"
                Form31.mon10()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "311"
                Form31.mon11()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "312"
                Form31.mon12()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            ' Chapter 4 for box 2 reads Form41. The range test has already confirmed 401–412
            ' before this Case is reached.
            Case "401"
                Form41.mon1()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "402"
                Form41.mon2()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "403"
                Form41.mon3()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "404"
                Form41.mon4()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "405"
                Form41.mon5()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "406"
                Form41.mon6()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            ' Example for box 2: "407" runs Form41.mon7, and its item 5 later lands at moniti(25),
            ' next to mondai(25), monkotas(25) and monstkota(25).
            Case "407"
                Form41.mon7()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "408"
                Form41.mon8()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "409"
                Form41.mon9()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "410"
                Form41.mon10()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "411"
                Form41.mon11()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "412"
                Form41.mon12()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            ' Chapter 5 for box 2 reads Form51. As in the first Select, an exception from a loader
            ' leaves the handler before slot 2 is written.
            Case "501"
                Form51.mon1()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "502"
                Form51.mon2()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "503"
                Form51.mon3()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "504"
                Form51.mon4()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "505"
                Form51.mon5()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "506"
                Form51.mon6()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            ' Example for box 2: "507" runs Form51.mon7, and its item 15 later lands at index 35
            ' of all four combined arrays.
            Case "507"
                Form51.mon7()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "508"
                Form51.mon8()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "509"
                Form51.mon9()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "510"
                Form51.mon10()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "511"
                Form51.mon11()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "512"
                Form51.mon12()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            ' Chapter 6 for box 2 reads Form61. Codes 601–612 are the last group in this Select.
            Case "601"
                Form61.mon1()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "602"
                Form61.mon2()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "603"
                Form61.mon3()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "604"
                Form61.mon4()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "605"
                Form61.mon5()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "606"
                Form61.mon6()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            ' Example for box 2: "607" runs Form61.mon7, and its item 1 later lands at
            ' monkotas(21) through mkota(1).
            Case "607"
                Form61.mon7()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "608"
                Form61.mon8()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "609"
                Form61.mon9()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "610"
                Form61.mon10()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "611"
                Form61.mon11()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "612"
                Form61.mon12()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                ' This is the last Case of the second Select. There is no Case Else, so an
                ' unmatched st1 goes straight on with the working arrays unchanged from set 1.
                img5 = Form61.img5
        End Select

        ' The second set fills indices 21–40. idx + 20 moves each item past the first set, so item
        ' 7 of this set becomes mondai(27). The four arrays move in step, so every entry for one
        ' item shares the same index.
        For idx = 1 To 20
            ' Example: with TextBox2 = "305", Form31.mon5 has run. Its item 1 becomes mondai(21)
            ' and its item 20 becomes mondai(40).
            mondai(idx + 20) = monst(idx)
            ' Set 2 keeps the pairing used for slot 1: monkotas takes mkota and monstkota takes
            ' stkota.
            monkotas(idx + 20) = mkota(idx)
            ' Example: idx = 1 writes monstkota(21) and idx = 20 writes monstkota(40). Indices
            ' 1–20 of the combined arrays are not touched by this loop.
            monstkota(idx + 20) = stkota(idx)
            ' Example: idx = 13 writes moniti(33). Once this loop ends, indices 21–40 of all four
            ' combined arrays hold set 2.
            moniti(idx + 20) = miti(idx)
        Next idx
        ' Set 2's pictures go to the surfaces with suffix 2: g52, g4c2 and g4k2.
        g52.DrawImage(img5, 0, 0)
        ' As for set 1, the clear follows the draw so the next load starts on white.
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)

        ' g4c2 receives set 2's pic. If no Case matched st1, pic is still set 1's, and g4c2 shows
        ' the same picture as g4c1.
        g4c2.DrawImage(pic, 0, 0)
        ' pg is white again before TextBox3 is checked, just as it was before TextBox2.
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' g4k2 receives set 2's img4, completing the three pictures for slot 2.
        g4k2.DrawImage(img4, 0, 0)
        ' After this fill, set 2's pictures remain only on g52, g4c2 and g4k2, while g4, g5 and pg
        ' are white.
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)

        '3####################################
        If TextBox3.Text = "" Then
            ' Reached only after slots 1 and 2 are filled and drawn. Exiting here leaves both
            ' slots in place and opens no screen.
            MessageBox.Show("数値が入力されていません。" & vbCr &
            "101～12,201～12,301～12,401～412,501～512," & vbCr &
             "601～612の数字を入力して下さい。")
            ' This exit leaves indices 41–60 with whatever an earlier click wrote there, while
            ' indices 1–40 hold this click's first two sets.
            Exit Sub
        Else
        End If
        ' This is the same accepted ranges and parse behaviour as for the first two boxes. A
        ' failed value clears TextBox3 and refocuses it, while slots 1 and 2 stay filled.
        If Not Integer.TryParse(TextBox3.Text, value) Then value = 0
        ' TryParse again overwrites value, so set 2's number plays no part in this test. For "612"
        ' the first five tests fail and the last one passes.
        If value >= 101 And value <= 112 Then
        Else
            ' For "208" in TextBox3, the first test fails and this one is true, so control leaves
            ' the nest.
            If value >= 201 And value <= 212 Then
            Else
                ' For "300" in TextBox3, every test fails, because 300 sits between the 201–212
                ' and 301–312 ranges.
                If value >= 301 And value <= 312 Then
                Else
                    ' For "412" in TextBox3, the upper boundary of this range is included, so the
                    ' value passes here.
                    If value >= 401 And value <= 412 Then
                    Else
                        ' For "-501" in TextBox3, TryParse succeeds with -501, which fails this
                        ' test and every other one.
                        If value >= 501 And value <= 512 Then
                        Else
                            ' This is the last range test for box 3. Whatever fails it reaches the
                            ' clear-and-focus branch below.
                            If value >= 601 And value <= 612 Then
                            Else
                                MessageBox.Show("101～12,201～12,301～12,401～412,501～512" & vbCr &
                                "601～612の数字を入力して下さい。" & vbCr & "使用できるkeyは0～9とBSです。")
                                ' Only TextBox3 is cleared. TextBox1 and TextBox2 keep their
                                ' codes, so the next click rebuilds all three slots in order.
                                TextBox3.Text = ""
                                TextBox3.Focus()
                                ' This exit happens with slots 1 and 2 filled and drawn, and with
                                ' g4, g5 and pg white. Form82 and Form83 are not reopened.
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' If st2 passes the range test but matches no Case, the working arrays still hold set 2's
        ' items. Indices 41–60 then repeat 21–40, and g53 receives set 2's img5.
        Dim st2 As String
        ' The exact typed text of TextBox3 is what the Select compares, so "+312" is accepted by
        ' the range test but matches no Case.
        st2 = TextBox3.Text
        ' Same mapping and exact-text match as for the other boxes. The result goes to slot 3.
        Select Case st2
            ' A code in the third box may repeat either earlier box. Its loader then runs again,
            ' and its items fill slot 3 as well.
            Case "101"
                Form11.mon1()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "102"
                Form11.mon2()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "103"
                Form11.mon3()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "104"
                Form11.mon4()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "105"
                Form11.mon5()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "106"
                Form11.mon6()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' Example for box 3: "107" runs Form11.mon7, and its item 1 later lands at mondai(41).
            Case "107"
                Form11.mon7()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "108"
                Form11.mon8()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "109"
                Form11.mon9()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "110"
                Form11.mon10()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "111"
                Form11.mon11()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            Case "112"
                Form11.mon12()
                For idx = 1 To 20
                    monst(idx) = Form11.monst(idx)
                    stkota(idx) = Form11.stkota(idx)
                    miti(idx) = Form11.miti(idx)
                    mkota(idx) = Form11.mkota(idx)
                Next idx
                pic = Form11.pic
                img4 = Form11.img4
                img5 = Form11.img5
            ' Chapter 2 for box 3 reads Form21, with the same twelve codes as the other two
            ' Selects.
            Case "201"
                Form21.mon1()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "202"
                Form21.mon2()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "203"
                Form21.mon3()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "204"
                Form21.mon4()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "205"
                Form21.mon5()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "206"
                Form21.mon6()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            ' Example for box 3: "207" runs Form21.mon7, and its item 10 later lands at
            ' mondai(50).
            Case "207"
                Form21.mon7()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "208"
                Form21.mon8()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "209"
                Form21.mon9()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "210"
                Form21.mon10()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "211"
                Form21.mon11()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            Case "212"
                Form21.mon12()
                For idx = 1 To 20
                    monst(idx) = Form21.monst(idx)
                    stkota(idx) = Form21.stkota(idx)
                    miti(idx) = Form21.miti(idx)
                    mkota(idx) = Form21.mkota(idx)
                Next idx
                pic = Form21.pic
                img4 = Form21.img4
                img5 = Form21.img5
            ' Chapter 3 for box 3 reads Form31, after the range test has accepted 301–312.
            Case "301"
                Form31.mon1()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "302"
                Form31.mon2()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "303"
                Form31.mon3()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "304"
                Form31.mon4()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "305"
                Form31.mon5()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "306"
                Form31.mon6()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            ' Example for box 3: "307" runs Form31.mon7, and its item 20 later lands at
            ' mondai(60), the highest index written by this handler.
            Case "307"
                Form31.mon7()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "308"
                Form31.mon8()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "309"
                Form31.mon9()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "310"
                Form31.mon10()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "311"
                Form31.mon11()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            Case "312"
                Form31.mon12()
                For idx = 1 To 20
                    monst(idx) = Form31.monst(idx)
                    stkota(idx) = Form31.stkota(idx)
                    miti(idx) = Form31.miti(idx)
                    mkota(idx) = Form31.mkota(idx)
                Next idx
                pic = Form31.pic
                img4 = Form31.img4
                img5 = Form31.img5
            ' Chapter 4 for box 3 reads Form41. Its mon1 to mon12 are reached by the codes 401 to
            ' 412 in order.
            Case "401"
                Form41.mon1()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "402"
                Form41.mon2()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "403"
                Form41.mon3()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "404"
                Form41.mon4()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "405"
                Form41.mon5()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "406"
                Form41.mon6()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            ' Example for box 3: "407" runs Form41.mon7, and its item 5 later lands at index 45 of
            ' all four combined arrays.
            Case "407"
                Form41.mon7()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "408"
                Form41.mon8()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "409"
                Form41.mon9()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "410"
                Form41.mon10()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "411"
                Form41.mon11()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            Case "412"
                Form41.mon12()
                For idx = 1 To 20
                    monst(idx) = Form41.monst(idx)
                    stkota(idx) = Form41.stkota(idx)
                    miti(idx) = Form41.miti(idx)
                    mkota(idx) = Form41.mkota(idx)
                Next idx
                pic = Form41.pic
                img4 = Form41.img4
                img5 = Form41.img5
            ' Chapter 5 for box 3 reads Form51. An exception from its loader would leave slots 1
            ' and 2 filled and slot 3 unchanged.
            Case "501"
                Form51.mon1()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "502"
                Form51.mon2()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "503"
                Form51.mon3()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "504"
                Form51.mon4()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "505"
                Form51.mon5()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "506"
                Form51.mon6()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            ' Example for box 3: "507" runs Form51.mon7, and its item 15 later lands at
            ' moniti(55).
            Case "507"
                Form51.mon7()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "508"
                Form51.mon8()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "509"
                Form51.mon9()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "510"
                Form51.mon10()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "511"
                Form51.mon11()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            Case "512"
                Form51.mon12()
                For idx = 1 To 20
                    monst(idx) = Form51.monst(idx)
                    stkota(idx) = Form51.stkota(idx)
                    miti(idx) = Form51.miti(idx)
                    mkota(idx) = Form51.mkota(idx)
                Next idx
                pic = Form51.pic
                img4 = Form51.img4
                img5 = Form51.img5
            ' Chapter 6 for box 3 reads Form61, the last group of codes in the third Select.
            Case "601"
                Form61.mon1()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "602"
                Form61.mon2()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "603"
                Form61.mon3()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "604"
                Form61.mon4()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "605"
                Form61.mon5()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "606"
                Form61.mon6()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            ' Example for box 3: "607" runs Form61.mon7, and its item 1 later lands at
            ' monstkota(41) through stkota(1).
            Case "607"
                Form61.mon7()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "608"
                Form61.mon8()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "609"
                Form61.mon9()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "610"
                Form61.mon10()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "611"
                Form61.mon11()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                img5 = Form61.img5
            Case "612"
                Form61.mon12()
                For idx = 1 To 20
                    monst(idx) = Form61.monst(idx)
                    stkota(idx) = Form61.stkota(idx)
                    miti(idx) = Form61.miti(idx)
                    mkota(idx) = Form61.mkota(idx)
                Next idx
                pic = Form61.pic
                img4 = Form61.img4
                ' This is the last Case of the third Select. With no Case Else, an unmatched st2
                ' leaves the working arrays as set 2 left them.
                img5 = Form61.img5
        End Select
        ' The third set fills indices 41–60 with idx + 40, so item 20 lands at index 60. mondai,
        ' monkotas, monstkota and moniti must accept index 60.
        For idx = 1 To 20
            ' Example: with TextBox3 = "612", Form61.mon12 has run. Its item 1 becomes mondai(41)
            ' and its item 20 becomes mondai(60).
            mondai(idx + 40) = monst(idx)
            ' The offset 40 is 2 × 20, so set 3 lands after the 40 entries written by sets 1 and
            ' 2. idx = 1 writes monkotas(41).
            monkotas(idx + 40) = mkota(idx)
            ' monstkota takes stkota here too, so the pairing is the same in all three slots.
            monstkota(idx + 40) = stkota(idx)
            ' Once this loop ends, indices 1–60 of mondai, monkotas, monstkota and moniti have all
            ' been written during this click.
            moniti(idx + 40) = miti(idx)

        Next idx
        ' Set 3's pictures go to the surfaces with suffix 3: g53, g4c3 and g4k3.
        g53.DrawImage(img5, 0, 0)
        ' g5, pg and g4 are left white after the last set, so nothing from set 3 remains on them.
        g5.FillRectangle(Brushes.White, 0, 0, 1300, 600)

        ' g4c3 receives set 3's pic. If no Case matched st2, it shows set 2's picture again.
        g4c3.DrawImage(pic, 0, 0)
        ' pg is left white, as it was before the first load of this click.
        pg.FillRectangle(Brushes.White, 0, 0, 600, 600)

        ' g4k3 receives set 3's img4, completing the nine drawn slots: g51–g53, g4c1–g4c3 and
        ' g4k1–g4k3.
        g4k3.DrawImage(img4, 0, 0)
        ' This last fill leaves g4 white, so g4, g5 and pg end the click cleared.
        g4.FillRectangle(Brushes.White, 0, 0, 600, 600)
        ' Reaching this point means all three boxes passed. With VB default instances, a shown
        ' form that is closed is disposed, and the next reference to Form82 creates a new
        ' instance. Close followed by Show therefore opens the screen again with its startup code
        ' running after the new 60 items are in place.
        Form82.Close()
        ' Show opens Form82 without waiting for the user to close it, so execution continues
        ' straight to Form83.
        Form82.Show()
        ' Form83 is reopened the same way, right after Form82. Neither screen is reopened on any
        ' early exit above.
        Form83.Close()
        ' After Form83.Show the handler ends. The 60 combined entries and the nine drawn slots
        ' stay as they are until the next click of Button1.
        Form83.Show()
    End Sub


End Class
