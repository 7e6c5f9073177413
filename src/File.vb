''' <summary>
''' Turns a text parameter file into the byte arrays and lookup lists the editor works on. FileLoad
''' reads the lines into DAT. DataFile_load1 decodes each "code…address=hex" line into the RR
''' section arrays. RRtoWW1 or 读频RR转WW数组 copies those sections into the WW arrays, and RR转列表数组 or
''' WW转列表数组 then builds the indexed lists (E0, E5, E7, EM, message list, channels) from WW.
''' OpenToolStripButtonClick0 runs these stages in order and can regenerate a missing file from
''' per-model defaults. State is shared rather than passed: DAT and DATlong here, plus Runcode, P
''' and the RR, WW and index arrays declared outside this module, so each stage relies on the one
''' before it having filled them.
''' </summary>
Module File
    ''' <summary>
    ''' Number of lines FileLoad put in DAT; DataFile_load1 parses DAT(0) to DAT(DATlong-1), and
    ''' NewLoad_ReNew writes a file only when this is above zero.
    ''' </summary>
    Public DATlong As Integer
    ''' <summary>
    ''' One text line per element; a file longer than 3001 lines makes FileLoad index past the end
    ''' and return False.
    ''' </summary>
    Public DAT(3000) As String
    Public WDAT(6000) As String
    Public linn(2000) As String
    '==============FileLOAD==============
    Public Function FileLoad(PH As String, D() As String, ByRef N As Integer) As Boolean
        Dim reader As System.IO.StreamReader
        Try
            reader = New System.IO.StreamReader(PH)
            N = 0
            Do
                D(N) = reader.ReadLine()
                N = N + 1
            Loop Until D(N - 1) Is Nothing
            N = N - 1
            reader.Close()
            ' Runcode is not declared here; it is a shared flag that also carries the result, so
            ' its value persists after the call.
            Runcode = True
        Catch
            Runcode = False
            If reader IsNot Nothing Then reader.Close()
        End Try
        FileLoad = Runcode
    End Function
    ' ===================开文件=====================
    '输入目录路径,显示打开文件对话框
    Public Function OpenFileDialogOPEN(PH As String) As Boolean
        Dim oFn As OpenFileDialog = AF.OFD
        Try
            oFn.FileName = ""
            oFn.InitialDirectory = Application.StartupPath
            oFn.Filter = "All File(*.*)|*.*|(*.dat)|*.dat"
            oFn.FilterIndex = 2
            If PH <> "" Then
                oFn.InitialDirectory = PH
            End If
            oFn.Title = "Open"
        Catch ex As Exception
            Return False
        End Try
        ' Clears only the local reference; AF.OFD keeps the settings made above.
        oFn = Nothing
        Return True
    End Function
    '=========================以下用于其他文件的读取，剥离读取文件中的第1行(是汉字显示的行)

    '=========  = OpenToolStripButtonClick = ==================
    '  打开读取文件,文件名,disp=true读取成功显示消息.错误返回false
    '=======================================================
    Private Function NewLoad_ReNew(FileNameOpen As String) As Boolean
        DATlong = 0
        Try
            Select Case ModelType
                Case 1
                    DFFile_TS605D()
                Case 2
                    DFFile_MD440()
                Case 3
                    DFFile_DM910()
                Case 6
                    DFFile_RB68D()
                Case 9
                    DFFile_P4()
                Case 19
                    DFFile_P64()
                Case 10
                    DFFile_D580()
                Case 11
                    DFFile_D8800()
                Case 12
                    DFFile_D8800()
                    ' Type 12 reuses the type 11 content and only replaces the first line with its
                    ' own model line.
                    DAT(0) = "MODEL=HKT-3107D"
                Case 4
                Case 5
                Case 7
                Case 8
            End Select
            If DATlong > 0 Then Runcode = FileSave11(FileNameOpen, DAT, DATlong + 1, True)
        Catch ex As Exception
            Runcode = False
        End Try
        Return Runcode
    End Function
    ''' <summary>
    ''' If the file is absent, up to three attempts regenerate it through NewLoad_ReNew. The stages
    ''' then run in order: parse into RR, reset and fill WW, build the lists, read the identity
    ''' strings and refresh the forms. Any failing stage jumps to nn, which always shows a message
    ''' box and returns False; Disp controls only the debug log entry. On success Runcode is True,
    ''' since the last stage changes it only when it throws.
    ''' </summary>
    Public Function OpenToolStripButtonClick0(FileNameOpen As String, Disp As Boolean) As Boolean
        Dim jingbao As String = ""
        Dim OK As Boolean = False
        For n = 1 To 3
            ' Dir returns an empty string for a missing path, and VB treats an empty string as
            ' equal to Nothing, so this is the existence test.
            If Dir(FileNameOpen) = Nothing Then
                NewLoad_ReNew(FileNameOpen)
                If Dir(FileNameOpen) <> Nothing Then
                    OK = True
                End If
            Else
                OK = True
            End If
            If OK Then Exit For
        Next
        If OK = False Then GoTo nn
        RRclear(False)
        Dim RETRY As Integer = 0
' Retry point: a failed parse of the PathNewLoad file regenerates it and jumps back here at most
' twice (RETRY 0 and 1), then gives up through nn. Other paths are not regenerated after a parse
' failure.
circ:
        Try
            Runcode = DataFile_load1(FileNameOpen)
        Catch ex As Exception
            Runcode = False
        End Try
        If Not Runcode Then
            Runng = LangStr(532)
            If FileNameOpen = PathNewLoad And RETRY < 2 Then
                RETRY = RETRY + 1
                If NewLoad_ReNew(FileNameOpen) Then GoTo circ
            End If
            GoTo nn
        End If
        Try
            ' WW is reset before RRtoWW1 copies the RR sections in; RR转列表数组 then reads WW01 byte
            ' 96, so this order must hold.
            Call Form初始化.WW数组初始化0()
            Runcode = RRtoWW1()
        Catch ex As Exception
            Runcode = False
        End Try
        If Not Runcode Then jingbao = " RRtoWW1 error" : GoTo nn
        Try
            Runcode = RR转列表数组(0)
        Catch ex As Exception
            Runcode = False
        End Try
        If Not Runcode Then jingbao = " RR转列表数组 error" : GoTo nn
        Try
            ' The MCU version (7 bytes at &HC0) and two date fields (10 bytes each at &HD0 and
            ' &H6A) are read from WW01, each falling back to a default string when blank.
            MCUversion = DDtoUniNameDF(WW01, &HC0, 7, MCUversionDF)
            MCUdate = DateCheck(&HD0, 10, MCUdateDF)
            ProgDate = DateCheck(&H6A, 10, ProgDateDF)
            KeyCodeindexfind()
            ALL_LoadformOP()
        Catch ex As Exception
            Runcode = False
        End Try
        If Not Runcode Then jingbao = " ALL_LoadformOP error" : GoTo nn
        Return Runcode
nn:
        Runng = LangStr(532)
        ' jingbao names the failing stage; it stays empty when the file itself could not be
        ' loaded.
        If Disp Then DSTFF(TVDebug, Runcode, Runng & jingbao & " : " & FileNameOpen, 0)
        FormMsgBox(LangStr(500), &HD5, Runng)
        Return False
    End Function
    ''' <summary>
    ''' Reads N characters of WW01 from P1 and substitutes DF when they are blank. Any value
    ''' containing a slash is reformatted to year-month-day through CDate, which follows the current
    ''' culture. The result is written back into the same N bytes with STRtoD, so the stored field
    ''' is normalised too. An exception, such as an unparseable date, is swallowed: the text reached
    ''' so far is returned and the write-back is skipped.
    ''' </summary>
    Public Function DateCheck(P1 As Integer, N As Integer, DF As String) As String
        Dim D As String = ""
        Try
            D = Data_Chr(WW01, P1, P1 + N - 1)
            If D = "" Then
                D = DF
            Else
                If InStr(D, "/") > 0 Then
                    Dim Dtime As Date = CDate(D)
                    D = Dtime.ToString("yyyy-MM-dd")
                End If
            End If
            AF1_Setup基本信息.STRtoD(WW01, P1, D, N, 255)
        Catch ex As Exception

        End Try
        Return D
    End Function
    ''' <summary>
    ''' Alternative loader: parses the file, copies every section from byte 16 into WW, then builds
    ''' the lists from WW with WW转列表数组 rather than RR转列表数组. Returns False at the first failing
    ''' stage.
    ''' </summary>
    Public Function File参数档载入(ph As String) As Boolean
        Runcode = DataFile_load1(ph)
        If Not Runcode Then Return False
        Dim start As Integer = &H10
        Try
            ' Each section is copied from index 16 to its upper bound in RRmaxList; for RR01 that
            ' is 271, so bytes 16 to 271 are copied.
            FFtoWW(RR01, WW01, start, RRmaxList(1))
            FFtoWW(RR02, WW02, start, RRmaxList(2))
            FFtoWW(RR03, WW03, start, RRmaxList(3))
            FFtoWW(RR04, WW04, start, RRmaxList(4))
            FFtoWW(RR05, WW05, start, RRmaxList(5))
            FFtoWW(RR06, WW06, start, RRmaxList(6))
            FFtoWW(RR07, WW07, start, RRmaxList(7))
            FFtoWW(RR08, WW08, start, RRmaxList(8))
            FFtoWW(RRFF, WWFF, start, RRmaxList(&HFF))
            FFtoWW(RR32, WW32, start, RRmaxList(&H20))
            FFtoWW(RR0A, WW0A, start, RRmaxList(&HA))
            FFtoWW(RRKL, WWKL, start, RRmaxList(&H4B))
            FFtoWW(RRML, WWML, start, RRmaxList(&H4D))
        Catch ex As Exception
            DSTFF(TVDebug, True, "RR to WW 移转失败!", 0)
            Return False
        End Try
        Return WW转列表数组()
    End Function
    ''' <summary>
    ''' The first two characters pick the section, the five characters just before "=" give the
    ''' decimal start address, and the text after "=" goes to TrsData. Lines without "=", MODEL
    ''' lines and lines whose address is 0 or unreadable are skipped.
    ''' </summary>
    Public Function DataFile_load1(Filename As String) As Boolean
        Dim A As Integer
        Dim P As Integer
        Dim P1 As Integer
        Dim DR As String
        Dim DR1 As String
        Dim RRN0 As Integer
        Dim z0 As String
        Runcode = FileLoad(Filename, DAT, DATlong)
        If Not Runcode Then Return False
        Try
            ' A failure to save settings is ignored so that it cannot block the load.
            SettingINI_save()
        Catch
        End Try
        ' FileLoad succeeds on an empty file, so zero lines is treated as failure here.
        If DATlong = 0 Then Return False
        Runcode = True
        Dim yznum(13) As Integer
        For P = 1 To 13
            yznum(P) = 0
        Next
        For P = 0 To DATlong - 1
            If DAT(P) = Nothing Then Continue For
            DR = Trim(DAT(P)) : P1 = 0
            A = InStr(1, DR, "=") : If A = 0 Then Continue For
            Try
                ' A key of MODEL, in any case and with spaces trimmed, carries no byte data.
                If UCase(Trim(Mid(DR, 1, A - 1))) = "MODEL" Then Continue For
            Catch
            End Try
            DR1 = Mid(DR, A + 1, Len(DR) - A + 1)

            ' Example: in "0100016=0A0B" the "=" is at position 8, so Mid reads "00016" and P1 =
            ' 16, z0 is "01" and DR1 is "0A0B". When "=" sits before position 6, the start index
            ' drops below 1, Mid throws, P1 stays 0 and the line is skipped.
            Try : P1 = Val(Mid(DR, A - 5, 5)) : Catch : End Try
            If P1 = 0 Then Continue For

            ' The section code is upper-cased, so lower-case codes such as "ml", "0a", "kl" and
            ' "ff" match too.
            z0 = UCase(Mid(DR, 1, 2))

            Select Case z0
                Case "01"
                    Runcode = TrsData(DR1, RR01, P1)
                    yznum(1) += 1
                Case "02"
                    Runcode = TrsData(DR1, RR02, P1)
                    yznum(2) += 1
                Case "03"
                    Runcode = TrsData(DR1, RR03, P1)
                    yznum(3) += 1
                Case "04"
                    Runcode = TrsData(DR1, RR04, P1)
                    yznum(4) += 1
                Case "05"
                    Runcode = TrsData(DR1, RR05, P1)
                    yznum(5) += 1
                Case "06"
                    Runcode = TrsData(DR1, RR06, P1)
                    yznum(6) += 1
                Case "07"
                    Runcode = TrsData(DR1, RR07, P1)
                    yznum(7) += 1
                Case "08"
                    Runcode = TrsData(DR1, RR08, P1)
                    yznum(8) += 1
                ' ML lines use TrsData00, which also zeroes RRML after the written bytes up to
                ' index 514, so each ML line clears whatever an earlier ML line put beyond it.
                Case "ML"
                    Runcode = TrsData00(DR1, RRML, P1)
                    yznum(9) += 1
                Case "0A"
                    Runcode = TrsData(DR1, RR0A, P1)
                    yznum(10) += 1
                Case "KL"
                    Runcode = TrsData(DR1, RRKL, P1)
                    yznum(11) += 1
                Case "FF"
                    Runcode = TrsData(DR1, RRFF, P1)
                    yznum(12) += 1
                ' Code "20" is hexadecimal for 32 and fills RR32.
                Case "20"
                    Runcode = TrsData(DR1, RR32, P1)
                    yznum(13) += 1
                ' Unknown section codes share counter 13 with "20" and are otherwise ignored.
                Case Else
                    yznum(13) += 1
            End Select

            ' The first bad line aborts the parse, and the log gives its 1-based line number P+1.
            ' Bytes stored from earlier lines stay in the RR arrays.
            If Not Runcode Then DSTFF(TVDebug, Runcode, "读档失败:" & z0 & ",行数=" & P + 1, 0) : Return False
        Next

        ' Only counters 1 to 11 are required: sections 01 to 08, ML, 0A and KL. FF and 20 may be
        ' absent. The first missing section is reported and makes the result False.
        For RRN0 = 1 To 11
            If yznum(RRN0) = 0 Then
                Select Case RRN0
                    Case 1
                        DSTFS(True, Runcode, "缺少数据 RR01", 0)
                    Case 2
                        DSTFS(True, Runcode, "缺少数据 RR02", 0)
                    Case 3
                        DSTFS(True, Runcode, "缺少数据 RR03", 0)
                    Case 4
                        DSTFS(True, Runcode, "缺少数据 RR04", 0)
                    Case 5
                        DSTFS(True, Runcode, "缺少数据 RR05", 0)
                    Case 6
                        DSTFS(True, Runcode, "缺少数据 RR06", 0)
                    Case 7
                        DSTFS(True, Runcode, "缺少数据 RR07", 0)
                    Case 8
                        DSTFS(True, Runcode, "缺少数据 RR08", 0)
                    Case 9
                        DSTFS(True, Runcode, "缺少数据 RRML", 0)
                    Case 10
                        DSTFS(True, Runcode, "缺少数据 RR0A", 0)
                    Case 11
                        DSTFS(True, Runcode, "缺少数据 RRFF", 0)
                    Case 12
                        DSTFS(True, Runcode, "缺少数据 RRKL", 0)
                    Case 13
                        DSTFS(True, Runcode, "缺少数据 RRML", 0)
                End Select
                Runcode = False : Exit For
            End If
        Next
        Return Runcode
    End Function
    '=======================================================
    ' 名称 : TrsData
    ' 功能 : 把一行数据，按字节放到参数数组
    '        s00=这1行的ABCD格式数据(10对AB字节ee)
    '        D=要放的参数数组
    '        b=要放的数组地址  
    ' 输入 : s,D,b
    ' 输出 : 
    ' 返回 : True或False。
    '=======================================================
    Public Function TrsData(s As String, D() As Byte, Addr As Integer) As Boolean
        Dim s0 As String : s0 = Replace(s, " ", "") : Dim STL As Integer : STL = Len(s0) \ 2
        Dim s2 As String
        Dim n As Byte
        Dim k As Integer
        Dim vec As Integer = UBound(D)
        For i = 0 To STL - 1
            ' P is not declared in this method, so this updates a variable shared outside it; it
            ' is the 1-based character position reported in the error log.
            P = i * 2 + 1 : s2 = Mid(s0, P, 2)
            Try
                n = CByte("&H" & s2)
            Catch ex As Exception
                DSTFF(TVDebug, False, "数据格式错误 " & s, 0)
                DSTFF(TVDebug, False, "数据格式错误 [" & P & "] " & s2, 0)
                Return False
            End Try
            k = Addr + i
            If k > vec Then DSTFF(TVDebug, False, "数据数量超出数组大小" & s, 0) : Return False
            Try
                D(k) = n
            Catch
            End Try
        Next i
        Return True
    End Function
    '==========================================
    ' 移去 
    ' 功能 : 把一行数据，按字节放到参数数组
    '        s00=这1行的ABCD格式数据(10对AB字节ee)
    '        D=要放的参数数组
    '        b=要放的数组地址  
    ' 输入 : s,D,b 注:消除最后FF!!!
    ' 输出 : 
    ' 返回 : True或False。
    '==========================================
    Public Function TrsData00(s As String, D() As Byte, Addr As Integer) As Boolean
        Dim s0 As String : s0 = Replace(s, " ", "") : Dim STL As Integer : STL = Len(s0) \ 2
        Dim s2 As String
        Dim n As Byte
        Dim k As Integer
        Dim vec As Integer = UBound(D)
        For i = 0 To STL - 1
            P = i * 2 + 1 : s2 = Mid(s0, P, 2)
            Try
                n = CByte("&H" & s2)
            Catch ex As Exception
                DSTFF(TVDebug, False, "数据格式错误 " & s, 0)
                DSTFF(TVDebug, False, "数据格式错误 [" & P & "] " & s2, 0)
                Return False
            End Try
            k = Addr + i
            If k > vec Then DSTFF(TVDebug, False, "数据数量超出数组大小" & s, 0) : Return False
            Try
                D(k) = n
            Catch
            End Try
        Next i
        For i = k + 1 To 514
            D(i) = 0
        Next i
        Return True
    End Function
    '====================================================
    ' 移程序参数（RR）到编程参数（WW）
    '====================================================
    Public Function RRtoWW1() As Boolean
        Dim Pstart As Integer = &H10
        Try
            FFtoWW(RR01, WW01, Pstart, RRmaxList(1))
            FFtoWW(RR02, WW02, Pstart, RRmaxList(2))
            FFtoWW(RR03, WW03, Pstart, RRmaxList(3))
            FFtoWW(RR04, WW04, Pstart, RRmaxList(4))
            FFtoWW(RR05, WW05, Pstart, RRmaxList(5))
            FFtoWW(RR06, WW06, Pstart, RRmaxList(6))
            FFtoWW(RR07, WW07, Pstart, RRmaxList(7))
            FFtoWW(RR08, WW08, Pstart, RRmaxList(8))
            FFtoWW(RRFF, WWFF, Pstart, RRmaxList(&HFF))
            FFtoWW(RR32, WW32, Pstart, RRmaxList(&H20))
            FFtoWW(RR0A, WW0A, Pstart, RRmaxList(&HA))
            FFtoWW(RRKL, WWKL, Pstart, RRmaxList(&H4B))
            FFtoWW(RRML, WWML, Pstart, RRmaxList(&H4D))
        Catch ex As Exception
            DSTFF(TVDebug, True, "RR to WW 移转失败!", 0)
            RRtoWW1 = False
            Exit Function
        End Try
        RRtoWW1 = True
    End Function
    ''' <summary>
    ''' Inclusive same-index copy from D to W. P2 below P1 copies nothing, and either array being
    ''' too short throws to the caller.
    ''' </summary>
    Public Sub FFtoWW(D() As Byte, W() As Byte, P1 As Integer, P2 As Integer)
        For i = P1 To P2
            W(i) = D(i)
        Next
    End Sub
    ''' <summary>
    ''' Runs the eight DtoXX builders in a fixed order and stops at the first that returns False or
    ''' throws. In layout 1 the first three calls are unguarded, so their exceptions reach the
    ''' caller. The two layouts differ only in the numeric arguments. JJ shifts every start offset,
    ''' and with JJ = 0 bytes 16 to 270 of RR01 are first copied into WW01.
    ''' </summary>
    Public Function RR转列表数组(JJ As Integer) As Boolean
        Dim DT As Integer = 0
        ' Byte 96 is read before any copy below, so WW01 must already hold the RR01 data, as
        ' RRtoWW1 does in the normal load. A value of 84 selects layout 1; 86 and every other
        ' value leave layout 0.
        Select Case WW01(96)
            Case 86 : DT = 0
            Case 84 : DT = 1
        End Select
        DSTFF(TVDebug, True, "数据模式=" & DT, 0)
        Select Case DT
            Case 0
                If JJ = 0 Then
                    FFtoWW(RR01, WW01, 16 + JJ, 270)
                End If
                Try
                    Runcode = DtoE0(RR07, 16 + JJ, 30, 1)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoE1(RR06, 16 + JJ, 54, 1)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoE4(RR04, 16 + JJ, 37, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoE5(RR04, 8016 + JJ, 71, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoE7(RR02, 144 + JJ, 3, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoEM(RR05, 16 + JJ, 47, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoML(RRML, 16 + JJ, 0, 2, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoCH(RR08, 16 + JJ, 70, 2, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
            Case 1
                If JJ = 0 Then
                    FFtoWW(RR01, WW01, 16 + JJ, 270)
                End If

                Runcode = DtoE0(RR07, 16 + JJ, 32, 2)
                If Not Runcode Then Return Runcode
                Runcode = DtoE1(RR06, 16 + JJ, 54, 2)
                If Not Runcode Then Return Runcode
                Runcode = DtoE4(RR04, 16 + JJ, 38, 2, True)
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoE5(RR04, 8016 + JJ, 65, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoE7(RR02, 144 + JJ, 0, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoEM(RR05, 16 + JJ, 45, 1, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoML(RRML, 16 + JJ, 0, 2, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode
                Try
                    Runcode = DtoCH(RR08, 16 + JJ, 70, 2, True)
                Catch
                    Runcode = False
                End Try
                If Not Runcode Then Return Runcode

        End Select
        Return True
    End Function
    ''' <summary>
    ''' Copies R(RP1..RP2) into W shifted by JW, but the start overrides JW: RP1 = &amp;HF forces a
    ''' shift of 1 and RP1 = &amp;H10 a shift of 0, so both starts land at W(16). Example: RP1 = 15,
    ''' RP2 = 20 copies R(15..20) into W(16..21).
    ''' </summary>
    Public Sub FiletoWW(R() As Byte, W() As Byte, JW As Integer, RP1 As Integer, RP2 As Integer)
        If RP1 = &HF Then JW = &H1
        If RP1 = &H10 Then JW = &H0
        Dim RR2 As Integer
        For RR1 = RP1 To RP2
            RR2 = RR1 + JW
            W(RR2) = R(RR1)
        Next RR1
    End Sub
    ''' <summary>
    ''' Builds the lists from WW in a fixed order: the E0, E1, E4 and E5 builders, then the E7
    ''' entries and their key strings, the EM entries, the message list and the channels. Each stage
    ''' that fails or throws logs its own message and returns False, leaving the later lists
    ''' unbuilt. The DatatoDD builders report out-of-range numbers through Runcode, which is not
    ''' checked here; only their exceptions stop the sequence.
    ''' </summary>
    Public Function WW转列表数组() As Boolean
        Try
            Runcode = DataTo成员数组E0()
        Catch
            Runcode = False
        End Try
        If Not Runcode Then DSTFF(TVDebug, True, "移转失败:区域", 0) : Return False
        Try
            Runcode = DataTo成员数组E1()
        Catch
            Runcode = False
        End Try
        If Not Runcode Then DSTFF(TVDebug, True, "移转失败:SCAN", 0) : Return False
        Try
            Runcode = DataTo成员数组E4()
        Catch
            Runcode = False
        End Try
        If Not Runcode Then DSTFF(TVDebug, True, "移转失败:联系人 " & Runng, 0) : Return False
        Try
            Runcode = DataTo成员数组E5()
        Catch
            Runcode = False
        End Try
        If Not Runcode Then DSTFF(TVDebug, True, "移转失败:接收组 " & Runng, 0) : Return False
        Try
            E7num = 0
            EindexClear(E7P, E7Z, 30)
            ' E7 entries: up to 30, starting at &H90 in WW02, 68 bytes each, with a one-byte entry
            ' number at offset 0. E7num was zeroed first, so the count starts from 0.
            DatatoDDE7(WW02, DataE7, 30, &H90, 68, 0, 1, E7num, "加密", E7Namebuf)
            E7密钥List_init()
        Catch
            DSTFF(TVDebug, True, "移转失败:加密", 0)
            Return False
        End Try
        Try
            EindexClear(EMP, EMz, 16)
            EMnum = 0
            ' EM entries: up to 16, starting at 16 in WW05, 48 bytes each, with a one-byte entry
            ' number at offset 45.
            DatatoDDEM(WW05, DataEM, 16, 16, 48, 45, 1, EMnum, "数字告警", EMNamebuf)
        Catch
            DSTFF(TVDebug, True, "移转失败:数字告警", 0)
            Return False
        End Try
        Try
            EindexClear(EMLP, EMLz, 32)
            EMLnum = 0
            ' Message list: up to 32 entries starting at 16 in WWML, &H204 bytes each, with a
            ' one-byte entry number at offset 0.
            DatatoDDML(WWML, DataML, 32, 16, &H204, 0, 1, EMLnum, "Message list", EMLNamebuf)
        Catch
            DSTFF(TVDebug, True, "移转失败: Message list", 0)
            Return False
        End Try
        Try
            DataToCH1(WW08, CH)
        Catch
            DSTFF(TVDebug, True, "移转失败:信道", 0)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Reads up to 16 records of &amp;H44 bytes from WW07, starting at &amp;H10. Each record has a
    ''' name in its first 16 bytes, a member count at +34, and member values from +36 in steps of 2,
    ''' both read by Dint. The scan stops at the first record whose count is 0 or 65535, so later
    ''' records are ignored. A member of 0 or above 256 makes the result False. Example: record 2
    ''' starts at 16 + 2*68 = 152, with its count at 186 and its first member at 188.
    ''' </summary>
    Public Function DataTo成员数组E0() As Boolean
        E0num = 0
        EindexClear(E0P, E0z, 16)
        Dim [Enum] As Integer
        Dim n As Integer
        Dim nn As Integer
        Dim m As Integer
        Dim EE As Integer = 0
        For i = 0 To 15
            P = &H10 + i * &H44
            [Enum] = i + 1
            n = Dint(WW07, P + 34) '区域信道数
            If n = 0 Or n = 65535 Then Exit For
            E0Namebuf([Enum]) = DDtoUniName(WW07, P, &H10)
            ' E0P maps list position i to record number i+1, and E0z flags that number as used.
            ' E0Mn and E0num are updated only after every member has passed.
            E0P(i) = [Enum]
            E0z([Enum]) = 1
            Try
                For m = 0 To n - 1
                    nn = Dint(WW07, P + 36 + m * 2)
                    If nn = 0 Or nn > 256 Then EE = EE + 1 : Return False
                    E0M([Enum], m) = nn
                Next
            Catch
                EE = EE + 1
            End Try
            If EE > 0 Then Return False
            E0Mn([Enum]) = n
            E0num = E0num + 1
        Next i
        If EE > 0 Then Return False
        Return True

    End Function
    ''' <summary>
    ''' Reads 32 records of 72 bytes from WW04, starting at 8016. Byte +64 is the member count: 0 or
    ''' 255 skips the record, and the scan continues, unlike DataTo成员数组E0. A count above 16 sets
    ''' Runng and fails. Members are read by Dint from +32 in steps of 2; a value above 256 fails,
    ''' while 0 is accepted. Example: record 1 starts at 8088, its count is at 8152 and its members
    ''' start at 8120.
    ''' </summary>
    Public Function DataTo成员数组E5() As Boolean
        Dim P1 As Integer
        Dim [Enum] As Integer
        Dim nn As Integer
        Dim m As Integer
        ' Cleared so that WW转列表数组 appends only a message from this run to its error log.
        Runng = ""
        E5num = 0
        EindexClear(E5P, E5z, &H20)
        Dim EE As Integer = 0
        Try
            For i = 0 To 31
                P = 8016 + i * 72
                [Enum] = i + 1
                m = WW04(P + 64) '数量,第一个成员号
                If m = 0 Or m = 255 Then Continue For
                If m > &H10 Then Runng = "第" & [Enum] & "列成员数>16" : Return False
                '写入名称
                E5Namebuf([Enum]) = DDtoUniName(WW04, P, &H10)
                E5P(i) = [Enum]
                E5z([Enum]) = 1
                Try
                    For P1 = 0 To m - 1
                        nn = Dint(WW04, P + 32 + P1 * 2)
                        If nn > 256 Then EE = EE + 1 : Return False
                        E5M([Enum], P1) = nn
                    Next
                Catch
                    EE = EE + 1
                End Try
                If EE > 0 Then Return False
                E5Mn([Enum]) = m
                E5num = E5num + 1
            Next
        Catch
            EE = EE + 1
        End Try
        If EE > 0 Then Return False
        Return True
    End Function
    ''' <summary>
    ''' Scans 最大列数 records of 每列字节数 bytes from 起始位. Each record's entry number, a byte or a Dint
    ''' value at offset P列号, selects its row in DD. The values 0 and 65535, and 255 for one-byte
    ''' numbers, mark empty records. Numbers outside 1..最大列数 are logged, set Runcode False and are
    ''' skipped. Accepted records are copied whole and get an alias. E7Z and E7P are written
    ''' directly rather than through the parameters.
    ''' </summary>
    Public Sub DatatoDDE7(D() As Byte, DD(,) As Byte, 最大列数 As Integer, 起始位 As Integer, 每列字节数 As Integer, P列号 As Integer, 列号字节数 As Integer, ByRef 列表数 As Integer, 列号名称 As String, 别名() As String)
        Dim RRI As Object
        Dim PO As Integer = 0 '读取数据的指针
        Dim i As Integer
        Dim IDX As Integer
        Dim RRx(1024) As Integer
        Dim RRj As Integer
        Dim RRI1 As Integer
        Dim zb As Byte
        For i = 1 To 最大列数
            RRx(i) = 0
        Next i
        ' For "加密" records the name starts 4 bytes into the record.
        If 列号名称 = "加密" Then PO = &H4
        For i = 0 To 最大列数 - 1
            E7Z(i) = -1
            E7P(i) = -1
        Next i
        ' A starting count of 1 resets alias slot 0 to LangNone and the count to 0; WW转列表数组 passes
        ' 0, so this does not apply there.
        If 列表数 = 1 Then 别名(0) = LangNone : 列表数 = 0
        RRI1 = 0
        For RRj = 0 To 最大列数 - 1
            ' Example with the E7 call: record 2 begins at &H90 + 2*68 = 280, and its entry number
            ' is D(280).
            P = 起始位 + RRj * 每列字节数
            Select Case 列号字节数
                Case 1 : RRI = D(P + P列号)
                Case 2 : RRI = Dint(D, P + P列号)
                Case 4 : RRI = Dint(D, P + P列号)
                Case Else : RRI = Dint(D, P + P列号)
            End Select
            If RRI = 65535 Or RRI = 0 Then Continue For
            If 列号字节数 = 1 And RRI = 255 Then Continue For
            If RRI < 1 Or RRI > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & RRI, 0)
            Else
                For i = 0 To 每列字节数 - 1
                    DD(RRI, i) = D(P + i)
                Next i
                RRI1 = RRI1 + 1
                E7Z(RRI) = 1 '清理标志
                '这是联系人名称，特殊处理
                别名(RRI) = DDtoUniName(D, P + PO, &H10)
                列表数 = 列表数 + 1

                ' Byte 3 of each entry is its order index. RRx maps that index to the entry
                ' number, so E7P lists entries in stored order rather than slot order; a
                ' duplicate index takes the next free one.
                IDX = DD(RRI, 3) '内序号
                Do While RRx(IDX) > 0 : IDX = IDX + 1 : Loop
                RRx(IDX) = RRI
            End If
        Next
        ' Compacts RRx into E7P: E7P(0), E7P(1) and onward receive entry numbers in ascending
        ' order-index order with no gaps, and unused positions stay -1.
        RRI1 = 0
        For RRj = 0 To UBound(RRx)
            i = RRx(RRj)
            If i > 0 Then E7P(RRI1) = i : RRI1 = RRI1 + 1
        Next

        ' WW02 byte &H8C is set to &H42 unless it already holds &H42 or &H43; this touches WW02
        ' whatever D was passed.
        zb = WW02(&H8C)
        Select Case zb
            Case &H42, &H43
                Exit Sub
        End Select
        WW02(&H8C) = &H42
    End Sub
    ''' <summary>
    ''' For each entry in E7P, copies byte 0 to E7ID and byte 1 to E7nn. Key type byte 2 is forced
    ''' to 1, in DataE7 as well, when it lies outside 1 to 3. The key text comes from the 32 bytes
    ''' at offset &amp;H24: eight groups of four, each group appended last byte first, then cut to
    ''' the length held in byte 1, so a 0 there gives an empty key. Example: the first group appends
    ''' bytes 39, 38, 37 and 36 in that order.
    ''' </summary>
    Public Sub E7密钥List_init()
        Dim Ktype As Byte
        Dim RRm0 As String
        Dim RRm As String
        Dim RRI As Integer
        Dim RRJ As Integer
        Dim RRJ0 As Integer
        Dim RRn As Integer
        Dim RRj1 As Integer
        ' E7P(0) to E7P(E7num-1) hold the entry numbers in order, with no gaps.
        For RRi = 0 To E7num - 1
            RRJ = E7P(RRi)
            Ktype = DataE7(RRJ, 2)
            If Ktype < 1 Or Ktype > 3 Then Ktype = 1 : DataE7(RRJ, 2) = 1
            E7ID(RRJ) = DataE7(RRJ, 0)
            E7KTY(RRJ) = Ktype
            RRn = DataE7(RRJ, 1)
            E7nn(RRJ) = RRn
            RRm0 = ""
            For X = 0 To 7
                RRJ0 = X * 4
                RRm = ""
                For RRj1 = 3 To 0 Step -1
                    RRm = RRm & HEXss(DataE7(RRJ, &H24 + RRJ0 + RRj1))
                Next
                RRm0 = RRm0 & RRm
            Next
            '取有效数
            RRm0 = Mid(RRm0, 1, RRn)
            E7密钥List(RRJ) = RRm0
        Next
    End Sub
    ''' <summary>
    ''' Scans like DatatoDDE7 but fills EMLz and EMLP. Each accepted record's alias is MLtoUniName
    ''' of Dint(D, P + 2) * 2 bytes starting 4 bytes into the record. The DD byte at offset P列号
    ''' places the record at EMLP(value - 1); positions no record claims stay -1, so EMLP can have
    ''' gaps, unlike E7P. A byte above 32 indexes past RRx and throws to the caller.
    ''' </summary>
    Public Sub DatatoDDML(D() As Byte, DD(,) As Byte, 最大列数 As Integer, 起始位 As Integer, 每列字节数 As Integer, P列号 As Integer, 列号字节数 As Integer, ByRef 列表数 As Integer, 列号名称 As String, 别名() As String)
        Dim RRDAT As Integer
        Dim j As Integer
        Dim i As Integer
        Dim RRi As Integer
        Dim RRx(32) As Integer
        Dim RRi1 As Integer
        Dim RR1 As Integer
        Dim RRI2 As Integer
        For i = 1 To 最大列数
            RRx(i) = 0
        Next i
        RR1 = 4
        For i = 0 To 最大列数 - 1
            EMLz(i) = -1
            EMLP(i) = -1
        Next i
        ' A starting count of 1 becomes 0 without touching the alias array.
        If 列表数 = 1 Then 列表数 = 0
        RRi1 = 0
        For j = 0 To 最大列数 - 1
            P = 起始位 + j * 每列字节数
            Select Case 列号字节数
                Case 1 : RRI = D(P + P列号)
                Case 2 : RRI = Dint(D, P + P列号)
                Case 4 : RRI = Dint(D, P + P列号)
                Case Else : RRI = Dint(D, P + P列号)
            End Select
            If RRI = 65535 Or RRI = 0 Then Continue For
            If 列号字节数 = 1 And RRI = 255 Then Continue For
            If RRI < 1 Or RRI > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & RRI, 0)
            Else
                RRi1 = RRi1 + 1
                EMLz(RRI) = 1
                For i = 0 To 每列字节数 - 1
                    DD(RRI, i) = D(P + i)
                Next i
                ' Example: message-list record 1 begins at 16 + 516 = 532; its name-length word is
                ' at 534, and the name bytes start at 536 and run for twice that word's value.
                RRI2 = Dint(D, P + 2) * 2
                别名(RRI) = MLtoUniName(D, P + RR1, RRI2)
                列表数 = 列表数 + 1

                RRDAT = DD(RRI, P列号)
                RRx(RRDAT) = RRI
            End If
        Next
        For j = 0 To 最大列数 - 1
            i = RRx(j + 1)
            If i > 0 Then EMLP(j) = i
        Next
    End Sub
    ''' <summary>
    ''' Scans like DatatoDDE7 but fills EMz and EMP, with names read from 16 bytes at the record
    ''' start, or 4 bytes in for "加密". Byte 47 of each copied record sets the order: a value v puts
    ''' the record at EMP(v - 1), and positions no record claims stay -1. Example with the EM call:
    ''' record 0 is at 16, its number at D(61) and its order byte at D(63).
    ''' </summary>
    Public Sub DatatoDDEM(D() As Byte, DD(,) As Byte, 最大列数 As Integer, 起始位 As Integer, 每列字节数 As Integer, P列号 As Integer, 列号字节数 As Integer, ByRef 列表数 As Integer, 列号名称 As String, 别名() As String)
        Dim PP As Integer
        Dim RRDAT As Object
        Dim j As Integer
        Dim i As Integer
        Dim RRi As Integer
        Dim RRx(1024) As Integer
        Dim RR1 As Integer
        For i = 1 To 最大列数
            RRx(i) = 0
        Next i
        RR1 = 0
        If 列号名称 = "加密" Then RR1 = 4
        For i = 0 To 最大列数 - 1
            EMz(i) = -1
            EMP(i) = -1
        Next i
        If 列表数 = 1 Then 别名(0) = LangNone : 列表数 = 0
        RRi = 0
        For j = 0 To 最大列数 - 1
            P = 起始位 + j * 每列字节数
            Select Case 列号字节数
                Case 1 : RRDAT = D(P + P列号)
                Case 2 : RRDAT = Dint(D, P + P列号)
                Case 4 : RRDAT = Dint(D, P + P列号)
                Case Else : RRDAT = Dint(D, P + P列号)
            End Select
            If RRDAT = 65535 Or RRDAT = 0 Then Continue For
            If 列号字节数 = 1 And RRDAT = 255 Then Continue For
            If RRDAT < 1 Or RRDAT > 最大列数 Then
                Runcode = False
                DSTFF(LogonLoad, False, 列号名称 & "列号出界,当前列号" & RRDAT, 0)
            Else
                RRi = RRi + 1
                EMz(RRDAT) = 1
                别名(RRDAT) = DDtoUniName(D, P + RR1, &H10)

                For i = 0 To 每列字节数 - 1
                    DD(RRDAT, i) = D(P + i)
                Next i
                列表数 = 列表数 + 1

                PP = DD(RRDAT, 47)
                RRx(PP) = RRDAT
            End If
        Next
        For j = 0 To 最大列数 - 1
            i = RRx(j + 1)
            If i > 0 Then EMP(j) = i
        Next
    End Sub
    ''' <summary>
    ''' Reads 256 channel records of &amp;H48 bytes from D, starting at &amp;H10, into rows 1 to 256
    ''' of CHH. Byte +&amp;H20 is the type: 0 and 1 are loaded and higher values skipped. The word
    ''' at +70 is rewritten in D to the slot number whenever it differs, even for skipped records,
    ''' so D is modified. The word at +66 is a sort key: for each type the first channel with a
    ''' given key wins, and later ones only add to CHn. Example: channel 4 (PP = 3) starts at 232,
    ''' with its type at 264, its key at 298 and its slot word at 302.
    ''' </summary>
    Public Sub DataToCH1(D() As Byte, ByRef CHH(,) As Byte)
        Dim xi As Integer
        Dim XJ As Integer
        Dim RRi As Integer
        Dim CHraxai(256) As Integer
        Dim CHraxdi(256) As Integer
        Dim CHn As Integer
        Dim CHT1 As Integer
        For PP = 0 To 256
            CHDI(PP) = 0
            CHAI(PP) = 0
            CHP(PP) = 0
            CHz(PP) = -1

            CHraxai(PP) = -1
            CHraxdi(PP) = -1
        Next
        CHn = 0
        For PP = 0 To 255
            P = &H10 + PP * &H48
            RRi = D(P + &H20)
            CHT1 = Dint(D, P + 70) '读出字节数
            XJ = PP + 1
            If CHT1 <> XJ Then IntToD(D, P + 70, XJ)
            If XJ = 65535 Then Continue For
            If RRi > 1 Then Continue For
            For PP1 = 0 To &H48 - 1
                CHH(XJ, PP1) = D(P + PP1)
            Next
            CHname(XJ) = DDtoUniName(D, P, &H10)
            CHz(XJ) = RRi
            xi = Dint(D, P + 66)
            Select Case RRi
                Case 0
                    If CHraxdi(xi) = -1 Then CHraxdi(xi) = XJ Else CHn += 1
                Case 1
                    If CHraxai(xi) = -1 Then CHraxai(xi) = XJ Else CHn += 1
            End Select
        Next
        ' CHDI lists the type-0 channels and CHAI the type-1 channels, each ordered by sort key 1
        ' to 256, and CHP marks each listed channel with its own number. A key of 0 is never
        ' listed; a key above 256 indexes past the key tables and throws to the caller.
        CHDn = 0
        For PP = 1 To 256
            xi = CHraxdi(PP) : If xi = -1 Then Continue For
            CHP(xi) = xi : CHDI(CHDn) = xi : CHDn += 1
        Next
        CHAn = 0
        For PP = 1 To 256
            xi = CHraxai(PP) : If xi = -1 Then Continue For
            CHP(xi) = xi : CHAI(CHAn) = xi : CHAn += 1
        Next
        Return

    End Sub
    ''' <summary>
    ''' Copies each RR section from index 15 through its RRmaxList bound minus 1 into WW shifted up
    ''' by one. WW therefore receives indices 16 to the bound, the same range as RRtoWW1, but taken
    ''' one byte lower in RR. Example: with a bound of M, R(15) lands in W(16) and R(M-1) in W(M).
    ''' </summary>
    Public Function 读频RR转WW数组() As Boolean
        Dim Pstart As Integer = &HF
        Try
            DataToWW(RR01, WW01, Pstart, RRmaxList(1) - 1)
            DataToWW(RR02, WW02, Pstart, RRmaxList(2) - 1)
            DataToWW(RR03, WW03, Pstart, RRmaxList(3) - 1)
            DataToWW(RR04, WW04, Pstart, RRmaxList(4) - 1)
            DataToWW(RR05, WW05, Pstart, RRmaxList(5) - 1)
            DataToWW(RR06, WW06, Pstart, RRmaxList(6) - 1)
            DataToWW(RR07, WW07, Pstart, RRmaxList(7) - 1)
            DataToWW(RR08, WW08, Pstart, RRmaxList(8) - 1)
            DataToWW(RRFF, WWFF, Pstart, RRmaxList(&HFF) - 1)
            DataToWW(RR32, WW32, Pstart, RRmaxList(&H20) - 1)
            DataToWW(RR0A, WW0A, Pstart, RRmaxList(&HA) - 1)
            DataToWW(RRKL, WWKL, Pstart, RRmaxList(&H4B) - 1)
            DataToWW(RRML, WWML, Pstart, RRmaxList(&H4D) - 1)
        Catch ex As Exception
            DSTFF(TVDebug, True, "读频RR转WW数组 移转失败!", 0)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Writes each R(i) to W(i+1), so W must reach index RP2 + 1.
    ''' </summary>
    Public Sub DataToWW(R() As Byte, W() As Byte, RP1 As Integer, RP2 As Integer)
        For i = RP1 To RP2
            W(i + 1) = R(i)
        Next
    End Sub
End Module
