''' <summary>
''' Prepares AF3's side-key lists and its one-key table. AF3setup loads the long-press time and
''' switches to analog key lists when WW02(92) equals 1. It keeps codes 12 and 13 paired between
''' each side key's short and long press, selects the stored codes through BNselect, and then calls
''' AF3onekeyinit. AF3onekeyinit rebuilds the contact and message lists and fills six DGV rows from
''' four WWKL entries per row, correcting bad values in place. A failure in either stage returns
''' False, and Forminit is cleared on each exit path.
''' </summary>
Module AF3_Setup


    ''' <summary>
    ''' Digital mode uses the BSKP4 lists with KeyNoneIndex 17; analog mode uses BSKP4A with
    ''' KeyNoneIndex 10 after AF3KEYcheckA clears entries 108 to 111. Each list then reselects its
    ''' stored code.
    ''' </summary>
    Sub AF3数字功能set(BL As Boolean)
        With AF3
            .UGbox3.Visible = BL
            If BL = True Then
                KeyNoneIndex = 17
                ButtonArraySet(BSKP4, BSK1S, AF3.CB短按SK1)
                ButtonArraySet(BSKP4, BSK1L, AF3.CB长按SK1)
                ButtonArraySet(BSKP4, BSK2S, AF3.CB短按SK2)
                ButtonArraySet(BSKP4, BSK2L, AF3.CB长按SK2)

            Else
                KeyNoneIndex = 10
                AF3KEYcheckA(108)
                AF3KEYcheckA(109)
                AF3KEYcheckA(110)
                AF3KEYcheckA(111)


                ButtonArraySet(BSKP4A, BSK1S, AF3.CB短按SK1)
                ButtonArraySet(BSKP4A, BSK1L, AF3.CB长按SK1)
                ButtonArraySet(BSKP4A, BSK2S, AF3.CB短按SK2)
                ButtonArraySet(BSKP4A, BSK2L, AF3.CB长按SK2)

            End If
            BNselect(.CB短按SK1, 108, BSK1S, DFK1S)
            BNselect(.CB长按SK1, 109, BSK1L, DFK1L)
            BNselect(.CB短按SK2, 110, BSK2S, DFK2S)
            BNselect(.CB长按SK2, 111, BSK2L, DFK2S)
        End With
    End Sub

    Sub AF3KEYcheckA(P As Integer)
        ' Entries holding &H3F or &H42 to &H47 are reset to 0.
        Select Case WW02(P)
            Case &H3F, &H42 To &H47
                SC.WW02(P) = &H0
        End Select
    End Sub

    Function AF3setup() As Boolean
        Dim BYA, BYA3 As Byte
        With AF3
            Try
                .CB长按时间.SelectedIndex = DCheck(WW02, 104, 0, 9, 0)
            Catch ex As Exception

            End Try
            If WW02(92) = 1 Then
                AF3数字功能set(False)
            End If

            Try

                ' Codes 12 and 13 are kept as a pair on a key's short and long press: short 13
                ' with long 5 forces long to 12. Both Selects test the values read before either
                ' write, so short 13 with long 13 ends as 12 and 12.
                BYA = WW02(108) : BYA3 = WW02(109)
                Select Case BYA
                    Case 13
                        If (BYA3) <> 12 Then
                            WW02(109) = 12

                        End If
                    Case 12
                        If BYA3 <> 13 Then WW02(109) = 13
                End Select
                Select Case BYA3
                    Case 13
                        If BYA <> 12 Then
                            WW02(108) = 12
                        End If
                    Case 12
                        If BYA <> 13 Then

                            WW02(108) = 13
                        End If
                End Select
                BNselect(.CB短按SK1, 108, BSK1S, DFK1S)
                BNselect(.CB长按SK1, 109, BSK1L, DFK1L)

                BYA = WW02(110) : BYA3 = WW02(111)
                Select Case BYA
                    Case 13

                        If (BYA3) <> 12 Then
                            WW02(111) = 12
                        End If
                    Case 12
                        If BYA3 <> 13 Then
                            WW02(111) = 13
                        End If


                End Select
                Select Case BYA3
                    Case 13
                        If (BYA) <> 12 Then WW02(110) = 12
                    Case 12
                        If (BYA) <> 13 Then
                            WW02(110) = 13
                        End If
                End Select
                BNselect(.CB短按SK2, 110, BSK2S, DFK2S)
                BNselect(.CB长按SK2, 111, BSK2L, DFK2S)


                If WorkTK = True Then
                    BNselect(.CBTKS, 106, BTKS, DFTKS)
                    BNselect(.CBTKL, 107, BTKL, DFTKL)
                End If

            Catch ex As Exception
                ' Any exception while selecting keys ends setup with False before the one-key
                ' table is built.
                Forminit = False
                Return False

            End Try

            Try


                AF3onekeyinit()
            Catch ex As Exception
                Forminit = False
                Return False

            End Try
        End With
        Forminit = False
        Return True
    End Function


    ''' <summary>
    ''' The index comes from KeyCodeIndex_Find over BKKK for position P with DFindex; an index the
    ''' box cannot take is dropped by the empty Catch.
    ''' </summary>
    Sub BNselect(BN As Object, P As Integer, BKKK() As Byte, DFindex As Integer)
        Dim BL As Byte
        Dim II As Integer
        II = KeyCodeIndex_Find(BKKK, P, DFindex, BL)
        Try
            BN.SelectedIndex = II
        Catch ex As Exception

        End Try

    End Sub

    Sub AF3onekeyinit()
        Dim L, DataI, INBiP, BYC, BYMEL As Integer
        Dim STR As String
        With AF3.DGV
            OneKeyContactCreat()
            OneKeyMessageCreat("")
            BYMEL = AF3.LT短信.Items.Count
            .Rows.Clear()
            .Rows.Add(6)

            For L = 0 To 5
                ' Each row owns four WWKL entries from &H10 + L*4, so row 0 uses &H10 to &H13 and
                ' row 5 uses &H24 to &H27. A zero in entry +0 greys the row out; any other value
                ' is stored back as 1.
                P = &H10 + L * 4
                .Rows(L).Cells(0).Value = L + 1
                BYC = WWKL(P + 0)
                If BYC = 0 Then
                    OnekeynoneD(P, L)
                Else
                    WWKL(P + 0) = 1
                    .Rows(L).Cells(1).Value = LangStr(165)
                    Try

                        ' The stored contact number is looked up in OKClist. If no item carries
                        ' it, entries +0 and +1 are reset to 1 and the first contact is shown; an
                        ' exception here skips the rest of the row through label 10.
                        BYC = WWKL(P + 1)

                        STR = ""
                        If BYC <= E4num Then
                            For INBiP = 0 To E4num - 1
                                If BYC = OKClist(INBiP) Then
                                    STR = AF3.LT呼叫.Items(INBiP)
                                    Exit For
                                End If
                            Next
                        End If
                        If STR = "" Then
                            WWKL(P + 0) = 1
                            WWKL(P + 1) = 1
                            STR = AF3.LT呼叫.Items(0)



                        End If
                        .Rows(L).Cells(2).Value = STR
                    Catch ex As Exception
                        GoTo 10

                    End Try

                    ' A zero message flag shows LangStr(167) and greys column 4; any other value
                    ' is stored back as 1 and enables the message lookup below.
                    BYC = WWKL(P + 2)
                    If BYC = 0 Then

                        STR = LangStr(167)

                        OneKeynone1(L, 4)

                    Else
                        STR = LangStr(168)
                        BYC = 1
                        WWKL(P + 2) = 1
                    End If


                    .Rows(L).Cells(3).Value = STR


                    If BYC = 1 Then


                        BYMEL = AF3.LT短信.Items.Count
                        ' Entry +3 is a 1-based message number, so 3 shows item 2; 0 or a number
                        ' past the list count is reset to 1 and shows item 0.
                        DataI = WWKL(P + 3)
                        If DataI <= BYMEL And DataI <> 0 Then
                            Try
                                STR = AF3.LT短信.Items(DataI - 1)
                            Catch ex As Exception
                                STR = ""
                            End Try
                        Else
                            WWKL(P + 3) = 1
                            STR = AF3.LT短信.Items(0)

                        End If
                        .Rows(L).Cells(4).Value = STR
                    End If

                End If

10:         Next


        End With
        Forminit = False
    End Sub
    ''' <summary>
    ''' Greys columns 2 to 4 and puts LangNone in column 1; Onekeynone differs only in using
    ''' LangStr(246).
    ''' </summary>
    Sub OnekeynoneD(P As Integer, L As Integer)
        Dim X As Integer
        Forminit = True
        With AF3.DGV
            .Rows(L).Cells(1).Value = LangNone
            For X = 2 To 4
                OneKeynone1(L, X)
            Next

        End With
        Forminit = False

    End Sub
    Sub Onekeynone(L As Integer)
        Dim X As Integer
        Forminit = True
        With AF3.DGV
            .Rows(L).Cells(1).Value = LangStr(246)
            For X = 2 To 4
                OneKeynone1(L, X)
            Next

        End With
        Forminit = False

    End Sub
    ''' <summary>
    ''' Blanks the cell, paints it gray and makes it read-only; OneKeyV1 does the same but sets text
    ''' on white.
    ''' </summary>
    Sub OneKeynone1(L As Integer, X As Integer)
        Forminit = True
        AF3.DGV.Rows(L).Cells(X).Value = ""
        AF3.DGV.Rows(L).Cells(X).Style.BackColor = System.Drawing.Color.Gray
        AF3.DGV.Rows(L).Cells(X).ReadOnly = True
        Forminit = False
    End Sub
    Sub OneKeyV1(L As Integer, X As Integer, S As String)
        Forminit = True
        AF3.DGV.Rows(L).Cells(X).Value = S
        AF3.DGV.Rows(L).Cells(X).Style.BackColor = System.Drawing.Color.White
        AF3.DGV.Rows(L).Cells(X).ReadOnly = True
        Forminit = False
    End Sub

    ''' <summary>
    ''' Selects the contact whose OKClist number equals entry +1 of row L; when none matches, entry
    ''' +1 is set to 0 and item 0 is selected.
    ''' </summary>
    Sub OneKeyContactSelect(S As String, L As Integer)
        Dim II, P, List, BY As Integer
        P = &H10 + L * 4
        List = WWKL(P + 1)
        With AF3.LT呼叫
            II = .Items.Count

            For BY = 0 To II - 1
                If OKClist(BY) = List Then
                    .SelectedIndex = BY
                    Exit Sub
                End If

            Next
            WWKL(P + 1) = 0
            .SelectedIndex = 0

        End With
    End Sub

    ''' <summary>
    ''' Lists EMLnum message names in EMLP order and selects item 0; the Try covers an empty list.
    ''' </summary>
    Sub OneKeyMessageCreat(S As String)
        Dim II, BY, P, INBiP As Integer
        P = EMLnum
        Dim BL As Boolean = True
        With AF3.LT短信
            Forminit = True

            .Items.Clear()
            II = 0
            For BY = 0 To P - 1
                INBiP = EMLP(BY)
                If BL = True Then
                    .Items.Add(EMLNamebuf(INBiP))
                Else
                    .Items(BY) = EMLNamebuf(INBiP)
                End If

                If S <> "" And II = 0 Then
                    If S = EMLNamebuf(INBiP) Then
                        II = BY
                    End If
                End If
            Next

            Try
                .SelectedIndex = 0
            Catch ex As Exception

            End Try


        End With

        Forminit = False

    End Sub
    ''' <summary>
    ''' Adds contact names in E4P order, skipping those whose E4TY is 2, and records the 1-based
    ''' loop position of each added item in OKClist. If the second position is type 2, item 1 holds
    ''' the third and OKClist(1) = 3.
    ''' </summary>
    Sub OneKeyContactCreat()
        Dim P, INBiP, BY As Integer
        Dim STR0 As String = ""
        With AF3.LT呼叫
            .Items.Clear()
            P = 0
            For INBiP = 0 To E4num - 1
                BY = 1
                STR0 = ""

                BY = E4P(INBiP)
                Select Case E4TY(BY)
                    Case 2

                        Continue For
                End Select
                .Items.Add(STR0 & E4Namebuf(BY))
                OKClist(P) = INBiP + 1

                P += 1

            Next
        End With

    End Sub

End Module
