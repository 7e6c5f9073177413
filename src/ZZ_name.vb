'别名: UTF-16LE, 16字, 0000 或 FFFF 结束
Module ZZ_name
    Public Function DDtoUniName(ByVal D() As Byte, ByVal P As Integer, ByVal N As Integer) As String
        ' N counts characters, so twice as many bytes are read.
        Return MLtoUniName(D, P, N * 2)
    End Function
    Public Function DDtoUniNameDF(ByVal D() As Byte, ByVal P As Integer, ByVal N As Integer, ByVal DF As String) As String
        Dim S As String = DDtoUniName(D, P, N)
        ' DF replaces an empty result, and a terminator in the first unit gives an empty result.
        If S = "" Then Return DF
        Return S
    End Function
    Public Function MLtoUniName(ByVal D() As Byte, ByVal P As Integer, ByVal N As Integer) As String
        Dim S As String = ""
        Dim W As Integer
        ' Little-endian 16-bit units are read within N bytes, stopping at the first 0000 or FFFF.
        ' With odd N the last byte is skipped, and bytes 41 00 42 00 FF FF give "AB".
        For I = 0 To N - 2 Step 2
            W = Dint(D, P + I)
            If W = 0 Or W = 65535 Then Exit For
            S &= ChrW(W)
        Next
        Return S
    End Function
    '写入别名到 WW 数组,不足以 FF 填满
    Public Sub 别名回存WW(ByVal D() As Byte, ByVal P As Integer, ByVal Name As String)
        ' Exactly 16 units (32 bytes) are written from P. Characters past 16 are dropped and
        ' shorter names are padded with FFFF, so "AB" becomes 41 00 42 00 followed by 14 × FF FF,
        ' and no 0000 is written.
        For I = 0 To 15
            If I < Len(Name) Then IntToD(D, P + I * 2, AscW(Name(I))) Else IntToD(D, P + I * 2, &HFFFF)
        Next
    End Sub
    Public Sub UpdataNameCH(ByVal A(,) As Byte, ByVal Z As Integer, ByVal P As Integer, ByVal Name As String)
        For I = 0 To 15
            If I < Len(Name) Then IntToDD(A, Z, P + I * 2, AscW(Name(I))) Else IntToDD(A, Z, P + I * 2, &HFFFF)
        Next
    End Sub
    '信道别名检查: 空, 超长, 重复 = False
    Public Function NSname_CheckCH(ByVal Name As String) As Boolean
        ' Trim is used only for the empty test, so the 16-character limit also counts surrounding
        ' spaces. A slot takes part in the duplicate test only when its CHz is not -1.
        If Trim(Name) = "" Or Len(Name) > 16 Then Return False
        For I = 1 To 256
            If CHz(I) <> -1 And CHname(I) = Name Then Return False
        Next
        Return True
    End Function
    Public Function NewName_CheckCH(ByVal N As Integer, ByVal Names() As String, ByVal S As String, ByVal NZ() As Integer) As String
        Dim L1 As Boolean
        ' Tries S & 1 up to S & N and returns the first name not held by a used slot 1..N (NZ not
        ' -1). If "Zone1" is taken, "Zone2" comes back, and S alone is returned when all N are
        ' taken.
        For K = 1 To N
            L1 = True
            For I = 1 To N
                If NZ(I) <> -1 And Names(I) = S & K Then L1 = False : Exit For
            Next
            If L1 Then Return S & K
        Next
        Return S
    End Function
End Module
