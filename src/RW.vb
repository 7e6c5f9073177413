' Parses fixed-size records from a byte buffer into shared module-level tables, with one function
' per record kind, and returns False when it finds data it rejects. Most DtoX functions walk a
' fixed number of records from base offset JJ at a fixed stride. They read each record's list
' number Li at offset LNP (a byte when wn is 1, a Dint value when wn is 2), skip empty slots, and
' fill name, presence, member and raw-data arrays indexed by Li. The JJ value also chooses how the
' order array is filled: one base puts Li at slot Li-1, the next base appends in scan order, and
' any other base leaves it unwritten. Several functions stop at the first bad record, so their
' tables can be partly filled when False comes back.
Imports Valredex.ZZ_name
Imports Valredex.Z_Disp
Imports Valredex.SC
Imports Valredex.File_Save
Imports Valredex.Z_SUB
Imports Valredex.D_Lang
Imports Valredex.AF1_Setup基本信息
Module RW
    ''' <summary>
    ''' Checks the 16 records of RR07 (stride 68 from offset 15), counts every problem in Errn and
    ''' reports each one through DSTFF. It returns True only when Errn stays 0. Chindex records
    ''' which column numbers have been seen, so that repeats and gaps can be found.
    ''' </summary>
    Function CheckReadTo成员数组E0(Disp As Boolean, ByRef Errn As Integer) As Boolean
        Dim Chindex(0 To 16) As Integer
        Dim Mn As Integer
        Dim Chi As Integer
        Dim Chii As Integer
        Dim listn As Integer
        ' Only slots 1..16 are set to -1, and Chindex(0) keeps its default 0. A record whose
        ' column number is 0 therefore takes the duplicate branch and counts as an error.
        For i = 1 To 16
            Chindex(i) = -1
        Next
        listn = 0
        Errn = 0
        For i = 0 To 15
            P = 15 + i * 68
            Chi = Dint(RR07, P + 32)
            If Chi > 16 Then
                DSTFF(TVDebug, True, "Read区域 第" & i + 1 & "列,列号出界=" & Chi)
                Errn = Errn + 1
                ' A record with a bad or repeated column number skips its member check and is not
                ' counted in listn.
                GoTo J0
            End If

            If Chindex(Chi) = -1 Then
                Chindex(Chi) = Chi

            Else
                DSTFF(TVDebug, True, "Read区域 第" & i + 1 & "列,列号重复=" & Chi)
                Errn = Errn + 1
                GoTo J0

            End If


            Mn = Dint(RR07, P + 34)
            If Mn > 16 Then
                DSTFF(TVDebug, True, "Read区域 第" & i + 1 & "列,成员数出界=" & Mn)
                Errn = Errn + 1
                ' The count is clamped after the error is recorded, so the member loop reads at
                ' most 16 entries (P+36 through P+67).
                Mn = 16
            End If
            If Mn > 0 Then
                Try
                    For k = 0 To Mn - 1
                        Chii = Dint(RR07, P + 36 + k * 2)
                        ' Members must be 1..256 and each bad one counts separately, but the
                        ' record still counts toward listn.
                        If Chii = 0 Or Chii > 256 Then
                            DSTFF(TVDebug, True, "Read区域 第" & i + 1 & "列,信道成员[" & k + 1 & "]列号出界=" & Chii)
                            Errn = Errn + 1
                        End If
                    Next
                Catch ex As Exception
                    Errn = Errn + 1
                End Try
            End If
            listn = listn + 1
J0:
        Next
        ' Column numbers must run without gaps from 1 to listn. Example: valid records numbered 1,
        ' 2 and 4 give listn 3 while Chindex(3) is still -1, so one gap error is added.
        If listn > 0 Then
            For i = 1 To listn
                If Chindex(i) = -1 Then
                    Errn = Errn + 1
                    DSTFF(TVDebug, True, "Read区域 第" & i & "列 =空列 无数据" & Mn)
                End If
            Next
        End If
        If Errn > 0 Then
            Return False

        Else
            Return True

        End If

    End Function

    ''' <summary>
    ''' Each E0 record is 68 bytes, with its member count at P+34 and its members as Dint values
    ''' from P+36. An Li of 65535, or a member count of 0 or 65535, marks an empty slot.
    ''' </summary>
    Function DtoE0(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer) As Boolean
        Dim Mn As Integer
        Dim Chii As Integer
        Dim Li As Integer
        Dim listn As Integer
        E0num = 0
        EindexClear(E0P, E0z, 16)
        listn = 0
        For i = 0 To 15
            P = JJ + i * 68
            If wn = 1 Then Li = D(P + LNP)
            If wn = 2 Then Li = Dint(D, P + LNP)
            If Li = 65535 Then GoTo J0
            Mn = Dint(D, P + 34)
            If Mn = 0 Or Mn = 65535 Then GoTo J0

            '解析笔数
            E0Namebuf(Li) = DDtoUniName(D, P, 16)
            ' The name and presence flag are written before the members are checked, so a record
            ' that later fails still leaves both set for its Li.
            E0z(Li) = 1
            Try
                For k = 0 To Mn - 1
                    Chii = Dint(D, P + 36 + k * 2)
                    ' A member of 0 or above 256 returns False at once, leaving the E0 tables
                    ' partly filled without advancing E0num.
                    If Chii = 0 Or Chii > 256 Then
                        listn = listn + 1
                        DtoE0 = False
                        Exit Function
                    End If
                    E0M(Li, k) = Chii
                Next
            Catch ex As Exception
                listn = listn + 1

            End Try

            If (listn > 0) Then
                DtoE0 = False
                Exit Function

            End If
            E0Mn(Li) = Mn
            ' Example with Li values 2, 5 and 7: JJ 15 sets E0P(1)=2, E0P(4)=5 and E0P(6)=7, while
            ' JJ 16 sets E0P(0)=2, E0P(1)=5 and E0P(2)=7. E0num counts the accepted records in
            ' both cases.
            If JJ = 15 Then E0P(Li - 1) = Li
            If JJ = 16 Then E0P(E0num) = Li
            E0num = E0num + 1

J0:
        Next i
        If listn > 0 Then
            DtoE0 = False
        Else
            DtoE0 = True

        End If

    End Function
    ''' <summary>
    ''' Reads 32 records of 90 bytes, with the member count at P+56 and the members from P+58.
    ''' Unlike DtoE0, it does not test Li for 65535, and it accepts a member of 0.
    ''' </summary>
    Function DtoE1(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer) As Boolean
        '扫描表
        Dim Li As Integer
        Dim Mn As Integer
        Dim Chii As Integer
        Dim Errn As Integer

        E1num = 0
        EindexClear(E1P, E1z, 32)
        Errn = 0
        For i = 0 To 31
            P = JJ + i * 90
            If wn = 1 Then Li = D(P + LNP)
            If wn = 2 Then Li = Dint(D, P + LNP)
            Mn = Dint(D, P + 56)
            If Mn = 0 Or Mn = 65535 Then GoTo J0
            '先复制扫描表到数组
            For k = 0 To 89
                ' The whole 90-byte record is copied into Scan before its members are checked, so
                ' Scan holds the raw record for Li even when the function later fails.
                Scan(Li, k) = D(P + k)
            Next
            E1Namebuf(Li) = DDtoUniName(D, P, 16)
            E1z(Li) = 1
            '解析笔数
            Try
                For k = 0 To Mn - 1
                    Chii = Dint(D, P + 58 + k * 2)
                    If Chii > 256 Then
                        Errn = Errn + 1
                        DtoE1 = False
                        Exit Function

                    End If
                    E1M(Li, k) = Chii
                Next
            Catch ex As Exception
                Errn = Errn + 1
            End Try
            If Errn > 0 Then
                DtoE1 = False
                Exit Function

            End If

            E1Mn(Li) = Mn

            If JJ = 15 Then E1P(Li - 1) = Li
            If JJ = 16 Then E1P(E1num) = Li
            E1num = E1num + 1

            For k = 32 To 53
                Scan(Li, k) = D(P + k)
            Next


J0:
        Next i

        If Errn > 0 Then
            DtoE1 = False
        Else
            DtoE1 = True
        End If


    End Function
    ''' <summary>
    ''' Reports problems through DSTFS but writes no table, and returns False only for an ID of 0 or
    ''' above 16776415. Each record is 40 bytes starting at 16+JJ, with the list number at P+38, the
    ''' type at P+36 and the IDSSS value at P+32. Messages for the other problems collect in
    ''' ListName at index Mn, which starts at 0.
    ''' </summary>
    Function DtoE4_check(ByVal D() As Byte, ByVal JJ As Integer, Disp As Boolean) As Boolean
        Dim Mn As Integer
        Dim ListName(0 To 200) As String
        Dim u0, u1, u2 As Object
        Dim quanhu As Integer
        Dim quanhuID As Integer
        For i = 0 To 199
            P = 16 + JJ + i * 40

            u0 = Array_string(D, P, P + 40 - 1)
            u2 = Dint(D, P + 38)
            DSTFS(Disp, True, "E4 第" & i + 1 & "列,=" & u0)
            '查列号
            If u2 = 65535 Or u2 = 0 Then GoTo JK0
            If u2 > 200 Then
                ListName(Mn) = "E4 第" & i + 1 & "列, 列号超出列表总数 " & u2
                Mn = Mn + 1
            End If
            '查类型

            u1 = D(P + 36)
            ' Types 0, 1 and 2 pass, and type 2 is also counted in quanhu as an all-call.
            Select Case u1
                Case 0, 1

                Case 2

                Case Else
                    ListName(Mn) = "E4 第" & i + 1 & "列, 类型异常 " & u1
                    Mn = Mn + 1
            End Select
            If u1 = 2 Then quanhu = quanhu + 1
            If quanhu > 1 Then
                ListName(Mn) = "E4 第" & i + 1 & "列, 全呼笔数重复 "
                Mn = Mn + 1

            End If

            '查ID

            u0 = IDSSS(D, P + 32)
            ' &HFFFFFF is the all-call ID, and a second one is noted. The jump to GX skips the
            ' range test, which 16777215 would fail because it is above 16776415.
            If u0 = &HFFFFFF Then
                quanhuID = quanhuID + 1
                If quanhuID > 1 Then
                    ListName(Mn) = "E4 第" & i + 1 & "列, 全呼笔数重复 "
                    Mn = Mn + 1

                End If
                GoTo GX
            End If
            If u0 = 0 Or u0 > 16776415 Then

                Runng = " 第" & i + 1 & "列 ID =0:"
                DSTFS(Disp, True, Runng)
                DtoE4_check = False
                Exit Function
            End If
GX:

JK0:
        Next

        DtoE4_check = True
    End Function


    ''' <summary>
    ''' Unlike DtoE4_check, records start at JJ itself, and every problem found returns False at
    ''' once. Only Li values 1..200 are loaded.
    ''' </summary>
    Function DtoE4(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim u0, u1 As Object
        Dim quanhu As Integer
        Dim Li As Integer
        Dim listn As Integer

        EindexClear(E4P, E4z, 200)

        listn = 0
        E4num = 0
        For i = 0 To 199
            P = JJ + i * 40

            u0 = Array_string(D, P, P + 40 - 1)
            If TVDebug Then DSTFS(Disp, True, "E4 第" & i + 1 & "列,=" & u0)
            '查列号
            If wn = 1 Then Li = D(P + LNP)
            If wn = 2 Then Li = Dint(D, P + LNP)
            If Li > 200 Or Li = 0 Then GoTo JK0
            '查类型

            u1 = D(P + 36)
            Select Case u1
                Case 0, 1
                Case 2
                Case Else
                    Runng = "类型异常:第" & Li & "列 类型=" & u1
                    DSTFS(Disp, True, Runng)

                    DtoE4 = False
                    Exit Function
            End Select
            If u1 = 2 Then quanhu = quanhu + 1
            ' A second type-2 record fails the whole load.
            If quanhu > 1 Then

                Runng = "全呼笔数重复:第" & Li & "列 "
                DSTFS(Disp, True, Runng)

                DtoE4 = False
                Exit Function
            End If

            ' The name, presence flag and E4ID are written before the ID test, so a record with ID
            ' 0 leaves them set while E4TY and E4P stay unwritten.
            E4Namebuf(Li) = DDtoUniName(D, P, 16)
            E4z(Li) = 1
            '查ID
            u0 = IDSSS(D, P + 32)
            E4ID(Li) = u0

            If u0 = 0 Then
                Runng = "ID =0: 第" & Li & "列 "
                DSTFS(Disp, True, "E4 第" & i + 1 & "列,ID出界=" & Li)
                DtoE4 = False

                Exit Function
            End If
            E4TY(Li) = u1
            If JJ = 15 Then E4P(Li - 1) = Li
            If JJ = 16 Then E4P(E4num) = Li
            E4num = E4num + 1

JK0:
        Next
        If listn > 0 Then
            DtoE4 = False
        Else

            DtoE4 = True
        End If
    End Function
    ''' <summary>
    ''' Reads 32 records of 72 bytes. Li is a byte read only when wn is 1, the member count is a
    ''' byte at P+64, and members are Dint values from P+32. Here the order modes use JJ 8015 and
    ''' 8016.
    ''' </summary>
    Function DtoE5(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim Mn As Integer
        Dim listn As Integer
        Dim Li As Integer
        Dim Chii As Integer

        Runng = ""
        E5num = 0
        EindexClear(E5P, E5z, 32)

        listn = 0
        Try
            For i = 0 To 31
                P = JJ + i * 72
                If wn = 1 Then Li = D(P + LNP)
                If Li > 32 Or Li = 0 Then GoTo JK0
                Mn = D(P + 64)
                If Mn = 0 Or Mn = 255 Then GoTo JK0
                ' Counts above 16 are rejected because the 16th member ends at P+63, so a 17th
                ' member would read the count byte at P+64.
                If Mn > 16 Then
                    Runng = "第" & Li & "列成员数" & Mn & ">16"
                    DSTFF(TVDebug, True, Runng)
                    DtoE5 = False
                    Exit Function
                End If
                E5Namebuf(Li) = DDtoUniName(D, P, 16)
                E5z(Li) = 1
                Try
                    For k = 0 To Mn - 1
                        Chii = Dint(D, P + 32 + k * 2)
                        If Chii > 256 Then
                            DSTFF(TVDebug, True, "DtoE5 第" & i + 1 & "列,成员的信道列号出界=" & Chii)
                            listn = listn + 1
                            DtoE5 = False
                            Exit Function
                        End If

                        E5M(Li, k) = Chii
                    Next
                Catch ex As Exception
                    listn = listn + 1
                End Try
                If listn > 0 Then

                    DtoE5 = False
                    Exit Function
                End If

                E5Mn(Li) = Mn
                If JJ = 8015 Then E5P(Li - 1) = Li
                If JJ = 8016 Then E5P(E5num) = Li
                E5num = E5num + 1
JK0:
            Next

        Catch ex As Exception
            listn = listn + 1
        End Try

        If listn > 0 Then
            DSTFF(TVDebug, True, "DtoE5 数据异常" & listn & "笔")
            DtoE5 = False
        Else

            DtoE5 = True
        End If
    End Function
    ''' <summary>
    ''' Reads 30 key records of 68 bytes: Li is a byte at LNP, the name starts at P+4, the key type
    ''' is at P+2 and the key bytes start at P+36. Setting E7Namebuf(0) to LangNone gives index 0 a
    ''' display name.
    ''' </summary>
    Function DtoE7(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim u0 As Object
        Dim xy As Byte
        Dim ret As String
        Dim ret1 As Object
        Dim n4 As Object
        Dim bytE1 As Byte
        Dim Li As Integer
        Dim listn As Integer

        listn = 0
        EindexClear(E7P, E7Z, 30)
        E7num = 0
        E7Namebuf(0) = LangNone
        For i = 0 To 29
            P = JJ + i * 68
            If wn = 1 Then Li = D(P + LNP)
            If Li > 30 Or Li = 0 Then GoTo JK0
            E7ID(Li) = Li
            E7Namebuf(Li) = DDtoUniName(D, P + 4, 16)
            E7Z(Li) = 1

            For k = 0 To 67
                DataE7(Li, k) = D(P + k)
            Next k
            ' The key length in characters is read from RR02 at P+1, not from D.
            u0 = RR02(P + 1)
            E7nn(Li) = u0

            bytE1 = D(P + 2)

            Select Case bytE1
                Case 1 To 3

                ' A key type outside 1..3 becomes 1 both in E7KTY and in D. Because arrays are
                ' reference types, the caller's buffer sees this change even though D is passed
                ' ByVal.
                Case Else
                    bytE1 = 1
                    D(P + 2) = 1

            End Select
            E7KTY(Li) = bytE1

            ret = ""
            ' Builds the key text from eight 4-byte groups, each taken last byte first. For
            ' example, bytes 11 22 33 44 at P+36..P+39 give HEXss of 44, 33, 22 and 11 in that
            ' order, and Mid then keeps the first u0 characters.
            For k = 0 To 7
                n4 = k * 4
                ret1 = ""
                For m = 3 To 0 Step -1
                    ret1 = ret1 & HEXss(D(P + 36 + n4 + m))
                Next
                ret = ret & ret1
            Next
            ret = Mid(ret, 1, u0)
            E7密钥List(Li) = ret

            ' Here the order modes use JJ 143 and 144.
            If JJ = 143 Then E7P(Li - 1) = Li
            If JJ = 144 Then E7P(E7num) = Li
            E7num = E7num + 1

JK0:
        Next
        ' Offset 140 is absolute rather than relative to JJ, and any value there other than 66 or
        ' 67 is overwritten with 66 in D.
        xy = D(140)
        Select Case xy
            Case 66, 67
            Case Else
                D(140) = 66
        End Select

        If listn > 0 Then
            DSTFF(TVDebug, True, "DtoE7加密 数据异常" & listn & "笔")
            DtoE7 = False
        Else

            DtoE7 = True
        End If
    End Function

    ''' <summary>
    ''' Reads 16 records of 48 bytes, with Li as a byte at LNP. An Li of 0 or 255 is empty, while
    ''' one above 16 counts as an error and is skipped as loading continues.
    ''' </summary>
    Function DtoEM(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim Li As Integer
        Dim listn As Integer

        listn = 0
        EindexClear(EMP, EMz, 16)
        EMnum = 0
        For i = 0 To 15
            P = JJ + i * 48
            If wn = 1 Then Li = D(P + LNP)
            If Li = -1 Then listn = listn + 1
            If Li = 255 Or Li = 0 Then GoTo J0
            If Li > 16 Then
                DSTFF(TVDebug, True, "DtoEM数字告警 [" & i + 1 & "]列号出界 " & Li)
                listn = listn + 1
                GoTo J0
            End If

            Try
                EMNamebuf(Li) = DDtoUniName(D, P + 0, 16)
            Catch ex As Exception
                DSTFF(TVDebug, True, "DtoEM数字告警 别名转入失败 ")
                listn = listn + 1
            End Try

            Try
                For k = 0 To 47
                    DataEM(Li, k) = D(P + k)
                Next
                EMz(Li) = 1
                If JJ = 15 Then EMP(Li - 1) = Li
                If JJ = 16 Then EMP(EMnum) = Li
                EMnum = EMnum + 1

            Catch ex As Exception
                listn = listn + 1
            End Try
J0:
        Next
        ' A successful load needs at least one record and a filled EMP(0). With JJ 15, only Li 1
        ' sets EMP(0), so a list without entry 1 fails; with JJ 16, the first accepted record sets
        ' it.
        If EMnum = 0 Or EMP(0) < 1 Then
            DSTFF(TVDebug, True, "DtoEM数字告警 数据异常 无笔数 ")
            listn = listn + 1

        End If
        If listn > 0 Then
            DSTFF(TVDebug, True, "DtoEM数字告警 数据异常" & listn & "笔")
            DtoEM = False
        Else

            DtoEM = True
        End If

    End Function
    ''' <summary>
    ''' Reads 32 records of 516 bytes. Li is a byte read only when wn is 2, and an Li of 0 or above
    ''' 32 is skipped.
    ''' </summary>
    Function DtoML(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim Li As Integer
        Dim Ln As Integer
        Dim Ln2 As Integer
        Errn = 0

        EindexClear(EMLP, EMLz, 32)
        EMLnum = 0
        Li = 0

        For i = 0 To 31
            P = JJ + i * 516
            If wn = 2 Then Li = D(P + LNP)
            If Li = 65535 Or Li = 0 Then GoTo J0
            If Li > 32 Then GoTo J0
            Ln = Dint(D, P + 2)
            ' The length at P+2 counts 2-byte units, so it is doubled for MLtoUniName; for
            ' example, a length of 5 passes 10 bytes starting at P+4.
            Ln2 = Ln * 2
            EMLNamebuf(Li) = MLtoUniName(D, P + 4, Ln2)
            EMLz(Li) = 1
            If JJ = 15 Then EMLP(Li - 1) = Li
            If JJ = 16 Then EMLP(EMLnum) = Li
            EMLnum = EMLnum + 1

J0:
        Next
        If Errn > 0 Then
            DSTFF(TVDebug, True, "DtoEM数字告警 数据异常" & Errn & "笔")
            DtoML = False
        Else
            DtoML = True
        End If
    End Function

    ''' <summary>
    ''' Reads 256 channel records of 72 bytes: chI is a Dint value at LNP read only when wn is 2,
    ''' the type (0 or 1) is at P+32, and the number ChNo is at P+66. Cht and Cha map each ChNo to
    ''' the 1-based record position, for type 0 and type 1 records respectively.
    ''' </summary>
    Function DtoCH(ByVal D() As Byte, ByVal JJ As Integer, ByVal LNP As Integer, wn As Integer, Disp As Boolean) As Boolean
        Dim Dispa As Boolean
        Dim Cht(0 To 257) As Integer
        Dim Cha(0 To 257) As Integer
        Dim u0 As Object
        Dim CHType As Integer
        Dim chI As Integer
        Dim ChNo As Integer
        Dim LoadER As Integer
        Dispa = True

        ' Resets slots 0..256 of the shared channel tables, with CHz using -1 for an empty slot.
        For i = 0 To 256
            CHDI(i) = 0
            CHAI(i) = 0
            CHP(i) = 0
            CHz(i) = -1
            Cha(i) = -1
            Cht(i) = -1
            CHname(i) = ""

        Next i
        LoadER = 0

        For i = 0 To 255 '一个列表有256个信道记录
            P = JJ + i * 72

            u0 = Array_string(RR08, P, P + 72 - 1)
            CHType = D(P + 32)
            If wn = 2 Then chI = Dint(D, P + LNP)
            If chI = 65535 Then GoTo J0
            If chI = 0 Then GoTo J0
            ' A type above 1 is reported and its record skipped, without failing the load.
            If CHType > 1 Then
                DSTFS(True, Dispa, "信道类型出界: 第" & i + 1 & "列 " & u0)
                GoTo J0
            End If
            ' The raw bytes are stored under chI, while CHname and CHz are indexed by the record
            ' position i+1.
            For k = 0 To 71
                CH(chI, k) = D(P + k)
            Next
            CHname(i + 1) = DDtoUniName(D, P, 16)
            CHz(i + 1) = 1
            ChNo = Dint(D, P + 66)
            Select Case CHType
                Case 0  '收发  接收机 发射机做同一信道

                    If ModelType = 9 Or ModelType = 19 Then '手持机的使用无线
                        ' Bytes 56 and 57 of the stored copy are overwritten with 1 and 7, while D
                        ' itself is unchanged.
                        CH(chI, 56) = 1 '无线电
                        CH(chI, 57) = 7

                    End If
                    ' Two type 0 records with the same ChNo fail the load at once. Type 1 records
                    ' use their own table, so a type 0 and a type 1 record may share a number.
                    If Cht(ChNo) = -1 Then
                        Cht(ChNo) = i + 1
                    Else
                        LoadER = LoadER + 1
                        DSTFS(True, Dispa, "信道重复: 第" & i + 1 & "列 " & u0)
                        DtoCH = False
                        Exit Function

                    End If

                Case 1 '接受
                    If ModelType = 9 Or ModelType = 19 Then '手持机的使用无线
                        '非接收机
                    End If
                    If Cha(ChNo) = -1 Then
                        Cha(ChNo) = i + 1

                    Else
                        LoadER = LoadER + 1
                        DSTFS(True, Dispa, "信道重复: 第" & i + 1 & "列 " & u0)
                        DtoCH = False
                        Exit Function

                    End If

                Case Else '发送
            End Select
J0:
        Next i

        CHDn = 0

        ' Lists record positions in ascending ChNo order. Example: position 1 with ChNo 5 and
        ' position 2 with ChNo 3 give CHDI(0)=2, CHDI(1)=1 and CHDn=2. A ChNo of 0 is stored in
        ' Cht but never listed, because this scan starts at 1.
        For i = 1 To 256
            chI = Cht(i)
            If chI = -1 Then GoTo JX0
            CHP(chI) = chI
            CHDI(CHDn) = chI
            CHDn = CHDn + 1
JX0:
        Next i

        CHAn = 0
        ' Repeats the same pass for type 1 records into CHAI and CHAn, and CHP marks every listed
        ' position in both passes.
        For i = 1 To 256
            chI = Cha(i)
            If chI = -1 Then GoTo JX1
            CHP(chI) = chI
            CHAI(CHAn) = chI
            CHAn = CHAn + 1
JX1:
        Next i

        If LoadER > 0 Then
            DtoCH = False
        Else
            DtoCH = True
        End If
    End Function

End Module
