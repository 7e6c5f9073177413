'基本信息: ASCII 字串与字节
Module AF1_Setup基本信息
    'ASCII, 遇 0 或 FF 结束
    Public Function Dstring(ByVal D() As Byte, ByVal A As Integer, ByVal B As Integer) As String
        Dim S As String = ""
        For I = A To B
            ' Range A..B is inclusive and stops at the first 0 or 255, then trims. Example: bytes
            ' 65 66 0 67 give "AB".
            If D(I) = 0 Or D(I) = 255 Then Exit For
            S &= Chr(D(I))
        Next
        Return Trim(S)
    End Function
    Public Function Dstringall(ByVal D() As Byte, ByVal A As Integer, ByVal B As Integer) As String
        Dim S As String = ""
        For I = A To B
            ' Skips 0 and 255 anywhere instead of stopping, and does not trim: 65 0 67 gives "AC".
            If D(I) <> 0 And D(I) <> 255 Then S &= Chr(D(I))
        Next
        Return S
    End Function
    Public Function DstringModel(ByVal D() As Byte, ByVal A As Integer, ByVal B As Integer) As String
        Return Dstring(D, A, B)
    End Function
    Public Function Dstringmcu(ByVal D() As Byte, ByVal A As Integer, ByVal B As Integer) As String
        Return Dstring(D, A, B)
    End Function
    Public Function Data_Chr(ByVal D() As Byte, ByVal A As Integer, ByVal B As Integer) As String
        Return Dstring(D, A, B)
    End Function
    '16进制字串 "01 02 .."
    Public Function Array_string(ByVal D() As Byte, ByVal A As Integer, ByVal B As Integer) As String
        Dim S As String = ""
        For I = A To B
            ' Each byte goes through HEXss with a space after it, and Trim drops the last space; A
            ' > B gives "".
            S &= HEXss(D(I)) & " "
        Next
        Return Trim(S)
    End Function
    Public Sub STRtoD(ByVal D() As Byte, ByVal P As Integer, ByVal S As String, ByVal N As Integer, ByVal F As Byte)
        For I = 0 To N - 1
            ' Writes exactly N bytes from P: longer text is cut, shorter is padded with F.
            ' Example: "AB", N 4, F 255 gives 65 66 255 255.
            If I < Len(S) Then D(P + I) = Asc(S(I)) Else D(P + I) = F
        Next
    End Sub
End Module
