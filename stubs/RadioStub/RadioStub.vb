' RadioStub: a plain stand-in for the radio on the serial link (not a rebuilt device).
' It loads a data file of the program's text format (SSAAAAA=HEX..., MODEL=...), opens a
' pseudo-terminal, links its slave side as FOLDER/COMn, and answers on it:
'   MCU GET   5F 5F 2E 00 00 26 00 32 01 00 07 00 22 00 00 00
'             -> 52 bytes: 5F 5F 2E 00 00 26 00 32 02 00 07 00 22 00 00 00, model (16-27),
'                version (28-43), date BCD (44-47), 00 00 00 00
'   READ      5F 5F 2E 00 00 26 00 33 01 00 07 00 22 00 bb 00   (bb = block)
'             -> 5F 5F 2E 00 00 26 00 33 02 00 07 00 22 00 bb, then file addresses 16..top of
'                the block's section (block 01..08, 0A, 20, FF as is, KL = 4B, ML = 4D)
'   AT+DMOVERQ?\r\n -> "+DMOVERQ:" version (28 characters) \r\n  (39 bytes)
' Usage: mono RadioStub.exe DATAFILE FOLDER COMNAME [MODEL] [VERSION] [YYYYMMDD]
Imports System.Runtime.InteropServices
Imports System.Text

Module RadioStub
    <DllImport("libc", SetLastError:=True)> Private Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function ptsname_r(fd As Integer, buf As Byte(), len As IntPtr) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function open(<MarshalAs(UnmanagedType.LPStr)> path As String, flags As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function read(fd As Integer, buf As Byte(), n As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function write(fd As Integer, buf As Byte(), n As IntPtr) As IntPtr
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function tcgetattr(fd As Integer, t As Byte()) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function tcsetattr(fd As Integer, act As Integer, t As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Sub cfmakeraw(t As Byte())
    End Sub
    <DllImport("libc", SetLastError:=True)> Private Function tcflush(fd As Integer, q As Integer) As Integer
    End Function
    <DllImport("libc", SetLastError:=True)> Private Function symlink(<MarshalAs(UnmanagedType.LPStr)> target As String, <MarshalAs(UnmanagedType.LPStr)> link As String) As Integer
    End Function

    Const O_RDWR As Integer = 2, O_NOCTTY As Integer = &H100

    Dim Sect As New Dictionary(Of String, Byte())
    Dim BlockSect As New Dictionary(Of Integer, String) From {
        {1, "01"}, {2, "02"}, {3, "03"}, {4, "04"}, {5, "05"}, {6, "06"}, {7, "07"}, {8, "08"},
        {&HA, "0A"}, {&H20, "20"}, {&HFF, "FF"}, {&H4B, "KL"}, {&H4D, "ML"}}
    ' Section top addresses, as the program copies them (File.vb RRtoWW1).
    Dim BlockTop As New Dictionary(Of Integer, Integer) From {
        {1, 271}, {2, 2183}, {3, 47}, {4, 10319}, {5, 787}, {6, 2895}, {7, 1103}, {8, 18447},
        {&HA, 49}, {&H20, 47}, {&HFF, 615}, {&H4B, 39}, {&H4D, 16527}}
    Dim Model As String = "TS605D", Version As String = "V1.00", DateS As String = "20240517"
    Dim Master As Integer, SlaveFd As Integer

    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.WriteLine("usage: RadioStub DATAFILE FOLDER COMNAME [MODEL] [VERSION] [YYYYMMDD]")
            Return 2
        End If
        If args.Length > 3 Then Model = args(3)
        If args.Length > 4 Then Version = args(4)
        If args.Length > 5 Then DateS = args(5)
        LoadFile(args(0))
        Dim link As String = IO.Path.Combine(args(1), args(2))

        Master = posix_openpt(O_RDWR Or O_NOCTTY)
        If Master < 0 OrElse grantpt(Master) <> 0 OrElse unlockpt(Master) <> 0 Then
            Console.WriteLine("pty failed " & Marshal.GetLastWin32Error())
            Return 1
        End If
        Dim nb(127) As Byte
        ptsname_r(Master, nb, New IntPtr(128))
        Dim slave As String = Encoding.ASCII.GetString(nb).TrimEnd(Chr(0))
        ' Our own slave descriptor stays open, so the master never sees a hang-up while the
        ' program closes and opens the port.
        SlaveFd = open(slave, O_RDWR Or O_NOCTTY)
        Dim t(255) As Byte
        If tcgetattr(SlaveFd, t) = 0 Then cfmakeraw(t) : tcsetattr(SlaveFd, 0, t)
        Try
            IO.File.Delete(link)
        Catch
        End Try
        If symlink(slave, link) <> 0 Then
            Console.WriteLine("symlink failed " & link & " " & Marshal.GetLastWin32Error())
            Return 1
        End If
        Console.WriteLine("READY " & link & " -> " & slave & " model=" & Model & " version=" & Version & " date=" & DateS)

        Dim buf As New List(Of Byte)
        Dim rb(4095) As Byte
        Dim last As DateTime = DateTime.Now
        Do
            Dim n As Integer = read(Master, rb, New IntPtr(rb.Length)).ToInt32()
            If n <= 0 Then Threading.Thread.Sleep(20) : Continue Do
            ' A partial request left for a while is dropped.
            If (DateTime.Now - last).TotalMilliseconds > 500 Then buf.Clear()
            last = DateTime.Now
            For i = 0 To n - 1
                buf.Add(rb(i))
            Next
            Answer(buf)
        Loop
    End Function

    Sub Answer(buf As List(Of Byte))
        Do While buf.Count > 0
            If buf(0) = &H5F Then
                If buf.Count < 16 Then Exit Sub
                If buf(1) = &H5F AndAlso buf(2) = &H2E AndAlso buf(8) = 1 Then
                    Select Case buf(7)
                        Case &H32
                            Console.WriteLine("MCU GET")
                            Send(McuReply())
                        Case &H33
                            Dim id As Integer = buf(14)
                            If BlockTop.ContainsKey(id) Then
                                Console.WriteLine("READ " & Hex(id).PadLeft(2, "0"c) & " " & BlockTop(id))
                                Send(BlockReply(id))
                            Else
                                Console.WriteLine("READ unknown block " & id)
                            End If
                        Case Else
                            Console.WriteLine("unknown command " & Hex(buf(7)))
                    End Select
                    buf.RemoveRange(0, 16)
                Else
                    buf.RemoveAt(0)
                End If
            ElseIf buf(0) = &H41 Then
                Dim lf As Integer = buf.IndexOf(&HA)
                If lf < 0 Then
                    If buf.Count < 64 Then Exit Sub
                    buf.RemoveAt(0)
                    Continue Do
                End If
                Dim line As String = Encoding.ASCII.GetString(buf.GetRange(0, lf + 1).ToArray()).Trim()
                buf.RemoveRange(0, lf + 1)
                Console.WriteLine(line)
                If line.ToUpper() = "AT+DMOVERQ?" Then
                    Send(Encoding.ASCII.GetBytes("+DMOVERQ:" & Version.PadRight(28).Substring(0, 28) & vbCrLf))
                End If
            Else
                buf.RemoveAt(0)
            End If
        Loop
    End Sub

    Function McuReply() As Byte()
        Dim r(51) As Byte
        Dim h As Byte() = {&H5F, &H5F, &H2E, 0, 0, &H26, 0, &H32, 2, 0, 7, 0, &H22, 0, 0, 0}
        Array.Copy(h, r, 16)
        Dim m As Byte() = Encoding.ASCII.GetBytes(Model)
        Array.Copy(m, 0, r, 16, Math.Min(12, m.Length))
        Dim v As Byte() = Encoding.ASCII.GetBytes(Version)
        Array.Copy(v, 0, r, 28, Math.Min(16, v.Length))
        Dim d As String = DateS.PadRight(8, "0"c)
        For i = 0 To 3
            r(44 + i) = Convert.ToByte(d.Substring(i * 2, 2), 16)
        Next
        Return r
    End Function

    Function BlockReply(id As Integer) As Byte()
        Dim top As Integer = BlockTop(id)
        Dim r(top - 1) As Byte
        Dim h As Byte() = {&H5F, &H5F, &H2E, 0, 0, &H26, 0, &H33, 2, 0, 7, 0, &H22, 0, CByte(id)}
        Array.Copy(h, r, 15)
        Dim s As Byte() = Sect(BlockSect(id))
        ' reply index 15 = file address 16
        Array.Copy(s, 16, r, 15, top - 15)
        Return r
    End Function

    Sub Send(d As Byte())
        ' A reply the program never read (it closed the port first) is dropped before a new one.
        tcflush(SlaveFd, 0)
        Dim p As Integer = 0
        Do While p < d.Length
            Dim part(Math.Min(4096, d.Length - p) - 1) As Byte
            Array.Copy(d, p, part, 0, part.Length)
            Dim n As Integer = write(Master, part, New IntPtr(part.Length)).ToInt32()
            If n <= 0 Then Threading.Thread.Sleep(5) : Continue Do
            p += n
        Loop
    End Sub

    ' Lines SSAAAAA=HEX (SS section, AAAAA decimal address); MODEL= and address 0 are skipped.
    Sub LoadFile(path As String)
        For Each k In BlockSect.Values
            Sect(k) = New Byte(20000) {}
        Next
        Dim lines As Integer = 0
        For Each raw In IO.File.ReadAllLines(path)
            Dim L As String = raw.Trim()
            Dim a As Integer = L.IndexOf("="c)
            If a < 7 Then Continue For
            Dim ss As String = L.Substring(0, 2).ToUpper()
            If Not Sect.ContainsKey(ss) Then Continue For
            Dim addr As Integer = CInt(Val(L.Substring(a - 5, 5)))
            If addr = 0 Then Continue For
            Dim hx As String = L.Substring(a + 1).Replace(" ", "")
            Dim d As Byte() = Sect(ss)
            For i = 0 To hx.Length \ 2 - 1
                d(addr + i) = Convert.ToByte(hx.Substring(i * 2, 2), 16)
            Next
            lines += 1
        Next
        Console.WriteLine("loaded " & lines & " lines from " & path)
    End Sub
End Module
