''' <summary>
''' Reads the device's identity over a serial port and checks it against the expected model.
''' MCUcheck clears the shared name, version and date fields, optionally opens the first listed
''' port, and sends a fixed ID query up to NN times. It parses only a reply where RRn is 52. MCUGet
''' wraps it for the UI by flagging Xmode, showing the fields in a label and logging them.
''' </summary>
Module SC_MCU
    ''' <summary>
    ''' Copy of RRn from the latest attempt in MCUcheck, kept after it returns.
    ''' </summary>
    Public MCUrrn As Integer
    ''' <summary>
    ''' Builds the date text from reply bytes 44 to 47: the first two HEXss results run together,
    ''' then a dash comes before each of the other two.
    ''' </summary>
    Public Function MCUDatess(D() As Byte) As String
        Return HEXss(D(44)) & HEXss(D(45)) & "-" & HEXss(D(46)) & "-" & HEXss(D(47))
    End Function
    Public Function MCUGet(ByVal op As Boolean, ByVal nn As Integer,
                           ByVal cl As Boolean, ByVal BN As Button, ByRef Xmode As Boolean, ByVal LBB As Label) As Boolean
        BN.BackColor = Color.Transparent
        ' Xmode is ByRef, so the caller sees True for the whole check; both Try blocks swallow
        ' errors, so it is always reset below.
        Xmode = True
        Try
            Runcode = MCUcheck(op, nn, cl)
        Catch ex As Exception
            Runcode = False
        End Try
        Try
            LBB.Text = ModelnameR & " " & MCUversionR & " " & MCUdateR
            DSTFF(DPwrite, True, "Model=" & ModelnameR & "," & RRss, 0)
            If cl Then ComCloseD(True)
        Catch ex As Exception
        End Try
        Xmode = False
        Return Runcode
    End Function
    Public Function MCUcheck(ByVal OP As Boolean, ByVal NN As Integer, ByVal cl As Boolean) As Boolean
        Dim SMCQ As String, i As Integer, com1
        SMCQ = "5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00" '获取 MCU ID
        ModelnameR = ""
        MCUversionR = ""
        MCUdateR = ""
        If OP Then
            com1 = Com可用清单(0)
            If com1 = "" Then Return False
            If Not (ComOpenD(com1, True)) Then Return False
        End If
        Dim STR As String
        For i = 1 To NN
            ModelnameR = ""
            STR = ""
            Try
                Runcode = Send22A(SCMCUget, 30, 200, 52, SMCQ, "MCU GET ", True, RRMU)
            Catch ex As Exception
                Runcode = False
            End Try
            MCUrrn = RRn
            If Runcode Then
                ' Any reply where RRn is not 52 is logged after a "<", and the loop sleeps 100 ms
                ' before retrying.
                If RRn = 52 Then
                    ModelnameR = Trim(Dstringall(RRMU, 16, 27))
                    MCUversionR = Dstringall(RRMU, 28, 43)
                    MCUdateR = MCUDatess(RRMU)
                    MCUdate = MCUdateR
                    DSTFF(DPwrite, True, "MCU Name=" & ModelnameR, 0)
                    DSTFF(DPwrite, True, "版本 =" & MCUversionR, 0)
                    DSTFF(DPwrite, True, "Date =" & MCUdateR, 0)
                    AF1.LLB固件日期.Text = MCUdateR
                    If cl Then ComCloseD(False)
                    ' ModelType 1 ties each listed model to its own reply name and otherwise
                    ' accepts either; other types accept an exact or contained MCUname, so MCUname
                    ' "TS605" passes a reply "TS605D".
                    If ModelType = 1 Then
                        Select Case Modelname
                            Case "TS-605D"
                                If ModelnameR = "TS605D" Then Return True
                            Case "TS-502D"
                                If ModelnameR = "TS502D" Then Return True
                            Case Else
                                If ModelnameR = "TS605D" Or ModelnameR = "TS502D" Then Return True
                        End Select
                    Else
                        If ModelnameR = MCUname Then Return True
                        If InStr(ModelnameR, MCUname) > 0 Then Return True
                    End If
                    DSTFF(DPwrite, True, "机型不符合", 0)
                    ' A parsed but mismatched reply ends the check at once, with no further
                    ' attempts.
                    Return False
                Else
                    STR = STR & Dstringall(RRMU, 0, RRn - 1)
                    DSTFF(DPwrite, True, "<" & STR, 0)
                End If
            End If
            Sleep(100)
        Next
        ' Reached only when no attempt yields a reply with RRn at 52.
        DSTFF(Csetting.TVDebug, True, "机型检查失败", 0)
        If cl Then ComCloseD(False)
        Return False
    End Function
End Module
