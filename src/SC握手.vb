''' <summary>
''' Finds the serial port on which the device answers its ID query, and can check the reported
''' model. HandConnectISP scans up to tryn rounds over the port list. HandConnect tries the first
''' listed port through HandModelcheck1 and, with CAutocheck, refreshes the list and tries the rest.
''' On success the answering port moves into slot 0 of Com可用清单 and the settings are saved, so it is
''' tried first next time.
''' </summary>
Module SC握手
    Public Function HandConnectISP(CL As Boolean, CAutocheck As Boolean, tryn As Integer) As Boolean
        Dim comlist0, comtem As String, SMCQ As String, i As Integer, j As Integer, TVT
        comlist0 = Com可用清单(0)
        SMCQ = "5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00" '获取 MCU ID
        For i = 1 To tryn '尝试次数
            For j = 0 To ComListn '尝试每个口
                comtem = Com可用清单(j) '选择端口
                If j > 0 And comtem = comlist0 Then Continue For '最先顺序是上次成功的，跳过
                ' Without CAutocheck, a port that fails to open ends the current round.
                If Not ComOpenD(comtem, Csetting.TVDebug) Then
                    If Not CAutocheck Then Exit For
                End If
                Try
                    Runcode = Send22A(SCMCUget, 30, 200, 52, SMCQ, "MCU GET ", Csetting.TVDebug, RRMU)
                Catch ex As Exception
                    Runcode = False
                End Try
                If Runcode Then
                    ModelnameR = Trim(Dstringall(RRMU, 16, 27))
                    MCUversionR = Dstringall(RRMU, 28, 43)
                    TVT = HEXss(RRMU(44)) & HEXss(RRMU(45)) & "." & HEXss(RRMU(46)) & "." & HEXss(RRMU(47))
                    DSTFF(Csetting.TVDebug, True, "Model=" & ModelnameR, 0)
                    DSTFF(Csetting.TVDebug, True, "版本 =" & MCUversionR, 0)
                    DSTFF(Csetting.TVDebug, True, "Date =" & TVT, 0)
                    ' A port other than slot 0 answered: it becomes the first entry and the saved
                    ' port, and the three port lists are pointed at it.
                    If j > 0 Then
                        Com可用清单(0) = comtem
                        ComportINI = comtem
                        ' Forminit is True only while the lists are set, and it is reset even if a
                        ' setting throws.
                        Forminit = True
                        Try
                            AFISP.CBcomlist.SelectedItem = comtem
                            AF读频.CBcomlist.SelectedItem = comtem
                            AF写频.CBcomlist.SelectedItem = comtem
                        Catch ex As Exception
                        End Try
                        Forminit = False
                        SettingINI_save()
                    End If
                    GoTo Done
                Else
                    ' Without CAutocheck a failed reply ends this round, but the outer loop still
                    ' starts the next one.
                    If Not CAutocheck Then Runcode = False : Exit For
                End If
            Next
        Next
Done:
        If CL Then ComCloseD(False)
        Return Runcode
    End Function
    Public Function HandConnect(CKmodel As Boolean, CL As Boolean, CAutocheck As Boolean) As Boolean
        Dim comlist0, comtem As String
        comlist0 = (Com可用清单(0))
        If HandModelcheck1(comlist0, CKmodel, CL) Then Return True
        If CAutocheck Then
            Get_PortName2()
            ' Walks the refreshed list from the end down to slot 1, skipping blanks and the port
            ' already tried.
            For j As Integer = Com可用清单n To 1 Step -1
                comtem = Com可用清单(j)
                If comtem = "" Or comlist0 = comtem Then Continue For
                If HandModelcheck1(comtem, CKmodel, CL) Then Return True
                ComCloseD(False)
            Next
        End If
        Return False
    End Function
    Public Function HandModelcheck1(SS As String, CKmodel As Boolean, CL As Boolean) As Boolean
        Dim er As Boolean, SMCQ As String, i, okk As Integer
        SMCQ = "5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00" '获取 MCU ID
        If Not (ComOpenD(SS, True)) Then Return False
        For i = 1 To 3
            Try
                er = Send20(SCMCUget, 50, 500, 5, 52, SMCQ, "MCU GET ", True, RRMU)
            Catch ex As Exception
            End Try
            If er Then
                ' The name is read from bytes 16 to 24 here, versus 16 to 27 in HandConnectISP.
                ' The date uses the same bytes 44 to 47 as MCUDatess but joins them with dots.
                ModelnameR = DstringModel(RRMU, 16, 24)
                RRss = Array_string(RRMU, 16, 24)
                DSTFF(DPwrite, True, SS & ",Model=" & ModelnameR & "," & RRss, 0)
                MCUversionR = Dstringmcu(RRMU, 28, 41)
                MCUupdata = HEXss(RRMU(44)) & HEXss(RRMU(45)) & "." & HEXss(RRMU(46)) & "." & HEXss(RRMU(47))
                DSTFF(DPwrite, True, SS & ",MCU Version=" & MCUversionR, 0)
                DSTFF(DPwrite, True, SS & ",MCU Updata Date=" & MCUupdata, 0)
                okk = 1
                ' Matching is case-insensitive and by containment. With a ModelType other than 4,
                ' Modelname "TS-605D" fails against a reply "ts605d" because of the hyphen, and
                ' that reply then passes only if it contains MCUname.
                If CKmodel Then
                    Select Case ModelType
                        Case 4
                            If InStr(ModelnameR.ToUpper, MCUname.ToUpper) Then okk = 1 Else okk = 0
                        Case Else
                            If InStr(ModelnameR.ToUpper, Modelname.ToUpper) Then
                                okk = 1
                            Else
                                okk = 0
                                If InStr(ModelnameR.ToUpper, MCUname.ToUpper) > 0 Then okk = 1
                            End If
                    End Select
                End If
                If okk = 1 Then
                    Com可用清单(0) = SS
                    SettingINI_save()
                    If CL Then ComCloseD(False)
                    Return True
                End If
                ' A parsed but mismatched reply stops the attempts and falls through to the
                ' failure path.
                Exit For
            Else
                Sleep(80)
            End If
        Next
        ' The failure path closes the port whatever CL says.
        ComCloseD(False)
        Return False
    End Function
End Module
