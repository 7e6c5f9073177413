''' <summary>
''' Reads Setting.ini from the program folder at startup and applies its key = value lines to
''' language, debug mode, model choice, firmware path, file path and serial port, updating the main
''' form as it goes. When the file is missing, Setting重建 first writes one with default lines. Keys
''' and values are matched in lower case, while model names keep their original case through a
''' second copy of each value. SettingINI_save writes the current state back in a fixed order, and
''' choosing a model from the menu saves it at once as ModelDF.
''' </summary>
Module Csetting
    Public Langss As String = "", LangCode As Integer, LangCodeOld As Integer, LangFlag As Boolean
    Public Setnum As Short, DEbugWrite As String
    Public SetINI(1000) As String, UpDataLoad As String, Filepath As String
    Public TVDebug As Boolean = False, Version As String = "1.0.0.0"
    Public DebugeVisible As Boolean = False, ComportINI As String = ""
    Public SetLang(1000) As String '语言
    Public LS(3, 2000) As String
    '保存的设置文件
    Sub SettingINI()

        Dim Fields As String, LF As String
        Dim N As Integer, Langi As Integer
        Dim Lang As String, LangV As String
        Dim LangValue As String
        Dim SettingFile As String
        Dim Found As Boolean
        Dim model As String

        SettingFile = Application.StartupPath & "\Setting.ini"

        ' Dir returns an empty string for a missing file, which compares equal to Nothing for
        ' strings, so an absent Setting.ini is recreated before loading.
        If Dir(SettingFile) = Nothing Then
            '建立一个Setting.ini
            Setting重建(SetLang, Setnum)
        End If
        Try
            ' Loading fills SetLang with the lines and Setnum with their count; an exception
            ' counts as a failed load.
            Runcode = File.FileLoad(SettingFile, SetLang, Setnum)
        Catch ex As Exception
            Runcode = False
        End Try

        If Runcode = False Then
        End If

        ' ComportINI is cleared so a port from an earlier call does not remain when the file has
        ' no valid Comport line.
        ComportINI = ""
        For N = 0 To Setnum - 1
            Fields = Trim(SetLang(N))
            If Fields = "" Then Continue For
            LF = Fields
            ' Key and LangValue come from the lowercased copy, while LangV takes the same span
            ' from the original line, e.g. "ModelDF = TS-605D" gives key "modeldf" and LangV
            ' "TS-605D".
            Fields = Fields.ToLower
            Langi = InStr(Fields, "=")
            If Langi > 0 Then
                Lang = Trim(Mid(Fields, 1, Langi - 1))
                LangValue = Trim(Mid(Fields, Langi + 1, Fields.Length - Langi))
                LangV = Trim(Mid(LF, Langi + 1, Fields.Length - Langi))
                Select Case Lang
                    Case "modeldf"
                        ' With ModelType 1 the ModelDF value is only remembered here and is
                        ' checked against the model list after every line has been read.
                        If ModelType = 1 Then
                            Modelname = Trim(LangV)
                            ModelnameSetting = LangV
                            LS(0, 10) = Modelname
                            LS(1, 10) = Modelname
                            LS(2, 10) = Modelname
                            AF.TreeView1.Nodes(0).Text = Modelname
                        End If

                    Case "model"
                        ' FreqBand goes back to 1 on every Model line, so it stays 2 only when an
                        ' LK86 variant is on the last Model line read.
                        FreqBand = 1
                        ' With ModelType 1 each Model line is appended to ModelList, so the menu
                        ' shows models in file order.
                        If ModelType = 1 Then
                            ModelList(Modeln) = Trim(LangV)
                            Modeln = Modeln + 1

                        Else
                            model = ""
                            Select Case LangValue.ToLower
                                Case "md440"
                                    ModelTXT = 2
                                Case "dm-910"
                                    ModelTXT = 3
                                Case "lk85"
                                    ModelTXT = 41
                                    model = "LK85"
                                Case "lk85d"
                                    ModelTXT = 42
                                    model = "LK85D"
                                Case "lk86"
                                    ModelTXT = 43
                                    model = "LK86"
                                    FreqBand = 2
                                Case "lk86d"
                                    ModelTXT = 44
                                    model = "LK86D"
                                    FreqBand = 2
                                Case "dmr"
                                    ModelTXT = 5
                                Case "rb68d"
                                    ModelTXT = 6
                                Case Else
                            End Select
                            If model <> "" Then
                                Modelname = model
                                LS(0, 10) = model
                                LS(1, 10) = model
                                ZZ_name.别名回存WW(SC.WW01, 16, model)
                            End If
                        End If
                    Case "language"
                        Select Case LangValue.ToLower

                            ' Korean below sets only LangCode; unless an earlier line set Langss,
                            ' the check after the loop turns it back to English.
                            Case "chinese"
                                LangCode = 0
                                Langss = "Chinese"
                            Case "korean"
                                LangCode = 2
                            Case "english"
                                LangCode = 1
                                Langss = "English"
                            Case ""
                                LangCode = 1
                                Langss = ""
                            Case Else
                                ' An unknown language name falls back on WorkENG: English with
                                ' Langss empty when set, Chinese otherwise.
                                If WorkENG Then
                                    Langss = ""
                                    LangCode = 1
                                Else
                                    Langss = "Chinese"
                                    LangCode = 0
                                End If
                        End Select
                    Case "debuge", "debug"
                        ' Any Debug line makes SettingINI_save write DEbugWrite back; only the
                        ' value true turns on TVDebug, and it also picks Chinese unless a later
                        ' Language line overrides it.
                        DebugeVisible = True
                        If LangValue = "true" Then
                            TVDebug = True
                            DEbugWrite = "debug=true"
                            Langss = "Chinese"
                            LangCode = 0
                            AF.ToolRunMess.Visible = True
                        Else
                            TVDebug = False
                            DEbugWrite = "debug=false"
                            AF.ToolRunMess.Visible = False
                        End If
                    Case "updataload"
                        UpDataLoad = Trim(LangValue)
                        ' The firmware path is also put into the ISP form's text box.
                        AFISP.TextBox1.Text = Trim(LangValue)
                    Case "version"
                    Case "path"
                        Filepath = LangValue
                    Case "comport"
                        ' A port is accepted only as COM followed by a positive number: "com3"
                        ' becomes "COM3" and goes first in Com可用清单, while "COM" alone or "COMx" is
                        ' ignored.
                        If LangValue.Length > 3 Then
                            If Mid(LangValue, 1, 3).ToUpper = "COM" And Val(Mid(LangValue, 4, LangValue.Length - 3)) > 0 Then
                                ComportINI = LangValue.ToUpper
                                Com可用清单(0) = ComportINI
                            End If
                        Else
                        End If
                End Select
            End If
        Next N
        ' With no language chosen, English is used and the language menu items are hidden;
        ' LangCheck then ticks the item matching LangCode.
        If Langss = "" Then
            LangCode = 1
            LangShow(False)
        Else
            LangShow(True)
        End If
        LangCheck(LangCode)

        If ModelType = 1 Then
            Found = False
            LS(0, 0) = "LANDEVEX 编程软件"
            LS(1, 0) = "LANDEVEX Programming Software "
            ' Without Model lines the two built-in models are used, and Setting重建 rewrites the
            ' file with its default lines.
            If Modeln = 0 Then
                ModelList(0) = "TS-605D"
                ModelList(1) = "TS-502D"
                Modeln = 2
                Modelname = ModelList(0)
                Setting重建(SetLang, Setnum)
            End If
            ' The saved ModelDF is used only if it matches a listed model exactly, case included;
            ' otherwise the first listed model is taken.
            If ModelnameSetting = "" Then
                Modelname = ModelList(0)
            Else
                Found = False
                For N = 0 To Modeln - 1
                    If ModelList(N) = ModelnameSetting Then
                        Found = True
                        Exit For
                    End If
                Next N
                If Found Then
                    Modelname = ModelnameSetting
                Else
                    Modelname = ModelList(0)
                End If
            End If
            AF.ModelMenuitem.Visible = True
            Forminit = True
            ' Each model becomes a menu entry whose click makes it the current model and saves it.
            For N = 0 To Modeln - 1
                AF.ModelMenuitem.DropDownItems.Add(ModelList(N))
                AddHandler AF.ModelMenuitem.DropDownItems.Item(N).Click, AddressOf OPENMenuitem_click
            Next N
            Forminit = False
            LS(0, 10) = Modelname
            LS(1, 10) = Modelname
            LS(2, 10) = Modelname
        End If
        AF.Text = LangStr(0) & ProgVer & ProgDate
        Dim lb As String = LangStr(10)
        AF.TreeView1.Nodes(0).Text = lb
    End Sub

    ''' <summary>
    ''' True shows the Chinese and English menu items, False hides them.
    ''' </summary>
    Sub LangShow(BL As Boolean)
        AF.Toolchinese.Visible = BL
        AF.ToolEnglish.Visible = BL
        AF.LEnglish.Visible = BL
        AF.LChinese.Visible = BL
    End Sub

    ''' <summary>
    ''' The clicked item's text becomes the model name in all three language slots and on screen,
    ''' then SettingINI_save rebuilds and writes every line.
    ''' </summary>
    Private Sub OPENMenuitem_click(sender As Object, e As EventArgs)
        Dim ModelSection As String
        ModelSection = sender.text
        Modelname = ModelSection
        LS(0, 10) = Modelname
        LS(1, 10) = Modelname
        LS(2, 10) = Modelname

        AF.TreeView1.Nodes(0).Text = Modelname
        AF1.TTMcuMode.Text = Modelname
        SetLang(0) = "ModelDF= " & Modelname
        SettingINI_save()

    End Sub
    ''' <summary>
    ''' Code 1 ticks English, 2 ticks Korean and every other value ticks Chinese; LangCode is stored
    ''' as N unchanged, even when Chinese is ticked for an unknown code.
    ''' </summary>
    Sub LangCheck(N As Integer)
        With AF
            Select Case N
                Case 1
                    .LChinese.Checked = False
                    .LEnglish.Checked = True
                    .L韩文.Checked = False
                Case 2
                    .L韩文.Checked = True
                    .LEnglish.Checked = False
                    .LChinese.Checked = False
                Case Else
                    .LEnglish.Checked = False
                    .L韩文.Checked = False
                    .LChinese.Checked = True
            End Select

            LangCode = N
        End With
    End Sub
    ''' <summary>
    ''' Writes a [Run] header, a Language line only when Langss is set, empty UpDataLoad, Path and
    ''' Comport keys, and a blank line; N receives P, the index of the last line, e.g. 5 when
    ''' Language is written.
    ''' </summary>
    Sub Setting重建(ByRef d() As String, ByRef N As Integer)
        P = 0
        d(P) = "[Run]"
        If Langss <> "" Then
            P = P + 1
            d(P) = "Language = " & Langss
        End If
        P = P + 1
        d(P) = "UpDataLoad ="
        P = P + 1
        d(P) = "Path ="
        P = P + 1
        d(P) = "Comport ="
        P = P + 1
        d(P) = ""
        N = P
        Dim Filepath As String
        Filepath = Application.StartupPath & "\Setting.ini"
        FileSave11(Filepath, d, P, False)
    End Sub

    ''' <summary>
    ''' Lines are rebuilt in a fixed order: header, ModelDF, the optional Language and debug lines,
    ''' UpDataLoad, Path, Comport and a blank line. Setnum ends one past the blank line, e.g. 8 when
    ''' both optional lines are written (indices 0..7).
    ''' </summary>
    Sub SettingINI_save()

        Dim str1 As String
        Dim N As UInteger
        N = 0
        SetLang(N) = "[Run]"
        N = N + 1
        SetLang(N) = "ModelDF= " & Modelname
        If Langss <> "" Then
            N = N + 1
            SetLang(N) = "Language = " & Langss
        End If
        If DebugeVisible Then
            N = N + 1
            SetLang(N) = DEbugWrite
        End If
        N = N + 1
        SetLang(N) = "UpDataLoad = " & UpDataLoad
        N = N + 1
        SetLang(N) = "Path = " & Filepath
        N = N + 1
        SetLang(N) = "Comport = " & ComportINI

        N = N + 1
        SetLang(N) = ""
        N = N + 1
        Setnum = N
        str1 = Application.StartupPath & "\Setting.ini"
        FileSave11(str1, SetLang, N + 1, True)
    End Sub


End Module
