'字节, 频率等通用子程序
Module Z_SUB
    '小端字 (65535 = 空)
    Public Function Dint(ByVal D() As Byte, ByVal P As Integer) As Integer
        ' D(P) is the low byte, so FF FF reads as 65535.
        Return D(P) + 256 * D(P + 1)
    End Function
    Public Sub IntToD(ByVal D() As Byte, ByVal P As Integer, ByVal V As Integer)
        ' Only the low 16 bits of V are stored, low byte first, so &HFFFF gives FF FF.
        D(P) = V And 255
        D(P + 1) = (V \ 256) And 255
    End Sub
    Public Sub IntToDD(ByVal A(,) As Byte, ByVal Z As Integer, ByVal P As Integer, ByVal V As Integer)
        A(Z, P) = V And 255
        A(Z, P + 1) = (V \ 256) And 255
    End Sub
    Public Function DDint(ByVal A(,) As Byte, ByVal Z As Integer, ByVal P As Integer) As Integer
        Return A(Z, P) + 256 * A(Z, P + 1)
    End Function
    'ID 3字节
    Public Function IDSSS(ByVal D() As Byte, ByVal P As Integer) As Integer
        ' Three bytes, lowest first, giving a range of 0 to 16777215.
        Return D(P) + 256 * D(P + 1) + 65536 * D(P + 2)
    End Function
    Public Function HEXss(ByVal B As Integer) As String
        ' Gives two digits for any value, so 10 gives "0A".
        Return Hex(B And 255).PadLeft(2, "0"c)
    End Function
    Public Function VBL(ByVal X As Integer) As Boolean
        Return X <> 0
    End Function
    Public Sub Dclear(ByVal D() As Integer)
        For I = 0 To UBound(D)
            D(I) = 0
        Next
    End Sub
    '列表序号清理,-1=空
    Public Sub EindexClear(ByVal EP() As Integer, ByVal EZ() As Integer, ByVal N As Integer)
        ' Runs from 0 to N inclusive, so both arrays need at least N + 1 elements.
        For I = 0 To N
            EP(I) = -1
            EZ(I) = -1
        Next
    End Sub
    Public Sub CHsetV(ByVal Z As Integer, ByVal P1 As Integer, ByVal P2 As Integer, ByVal V As Byte)
        For I = P1 To P2
            CH(Z, I) = V
        Next
    End Sub
    Public Sub CH_CKSET(ByVal Z As Integer, ByVal P As Integer, ByVal BT As Byte, ByVal BL As Boolean)
        ' Sets or clears only the mask bits BT. For example, CH = &HC3 with BT = 8 and BL True
        ' gives &HCB.
        If BL Then CH(Z, P) = CH(Z, P) Or BT Else CH(Z, P) = CH(Z, P) And (255 - BT)
    End Sub
    '第一个空的信道位置 (CHz = -1)
    Public Function FindAddrCH(ByVal CHI() As Integer, ByVal CZ() As Integer, ByVal Nmax As Integer, ByVal N As Integer, ByVal mode As Integer) As Integer
        ' The result comes from CZ alone: the first index from 1 to Nmax whose entry is -1, or -1
        ' when every entry is used.
        For I = 1 To Nmax
            If CZ(I) = -1 Then Return I
        Next
        Return -1
    End Function
    '删除一笔,后面上移
    Public Sub 地址删除上移(ByVal D() As Integer, ByVal I As Integer, ByVal N As Integer)
        ' D(I) is overwritten by the shift. D(N) keeps its old value, so afterwards it equals D(N
        ' - 1), and D needs N + 1 elements.
        For X = I To N - 1
            D(X) = D(X + 1)
        Next
    End Sub
    Public Function BNsameFalse(ByVal A As Integer, ByVal B As Integer) As Boolean
        Return A <> B
    End Function
    Public Sub Sleep(ByVal ms As Integer)
        Threading.Thread.Sleep(ms)
    End Sub
    '=============频率: 4字节 BCD 小端, 10Hz 单位==============
    Public Sub FreqToCH(ByVal A(,) As Byte, ByVal Z As Integer, ByVal P As Integer, ByVal F As Double)
        ' F is in MHz and V is in 10 Hz units, so 430.0125 gives V = 43001250.
        Dim V As Long = CLng(Math.Round(F * 100000))
        For I = 0 To 3
            ' Each pair of decimal digits, lowest first, is written as one BCD byte by reading its
            ' text as hex, so 43001250 gives 50 12 00 43. Any digits beyond eight are lost.
            A(Z, P + I) = CByte(Val("&H" & ((V \ CLng(100 ^ I)) Mod 100).ToString("00")))
        Next
    End Sub
    Public Function D4int(ByVal D() As Byte, ByVal P As Integer) As Double
        ' Bytes are joined highest first, so 50 12 00 43 gives "43001250" and then 430.0125. A
        ' byte with an A–F nibble makes text that CLng cannot convert.
        Dim S As String = HEXss(D(P + 3)) & HEXss(D(P + 2)) & HEXss(D(P + 1)) & HEXss(D(P))
        Return CLng(S) / 100000
    End Function
    Public Function CHFreqMHz(ByVal Z As Integer, ByVal P As Integer) As Double
        Dim D(3) As Byte
        For I = 0 To 3
            D(I) = CH(Z, P + I)
        Next
        Return D4int(D, 0)
    End Function
    '频段 1=400-480MHz, 2=136-174MHz
    Public Sub FreqBandSelect()
        ' Any FreqBand other than 2 selects 400–480 MHz.
        If FreqBand = 2 Then
            F起始频率 = 136 : F终止频率 = 174
        Else
            F起始频率 = 400 : F终止频率 = 480
        End If
        AF6_Setup.Freqrange(F终止频率, F起始频率)
    End Sub
    '6.25K 步进
    Public Function FreqCheck(ByVal F As Double) As Double
        ' Rounds to the nearest 6.25 kHz step, then clamps to the band. For example, 430.013 gives
        ' 68802 steps, which is 430.0125. The final Round clears floating-point error.
        F = Math.Round(F / 0.00625) * 0.00625
        If F < F起始频率 Then F = F起始频率
        If F > F终止频率 Then F = F终止频率
        Return Math.Round(F, 5)
    End Function
End Module
