'数据检查后显示
Module Z_show
    '在 min..max 之内返回 D(P), 否则返回预设值 (预设 "" = min)
    Public Function DCheck(ByVal D() As Byte, ByVal P As Integer, ByVal Nmin As Integer, ByVal Nmax As Integer, ByVal DF As Object) As Object
        ' D(P) is returned boxed as a Byte when Nmin ≤ D(P) ≤ Nmax.
        If D(P) >= Nmin And D(P) <= Nmax Then Return D(P)
        ' Only an empty-string DF means Nmin. Any other DF, Nothing included, is returned as is.
        If "".Equals(DF) Then Return Nmin
        Return DF
    End Function
    Public Function DcheckBL(ByVal D() As Byte, ByVal P As Integer, ByVal Nmin As Integer, ByVal Nmax As Integer, ByVal DF As Object) As Boolean
        Return VBL(DCheck(D, P, Nmin, Nmax, DF))
    End Function
    Public Function Dchecked(ByVal D() As Byte, ByVal P As Integer, ByVal BT As Integer) As Boolean
        Return (D(P) And BT) <> 0
    End Function
    '出界时改为预设值并记录
    Public Function DDCheck(ByVal A(,) As Byte, ByVal Z As Integer, ByVal P As Integer, ByVal Nmin As Integer, ByVal Nmax As Integer, ByVal DF As Integer, ByVal Name As String) As Integer
        Dim V As Integer = A(Z, P)
        If V >= Nmin And V <= Nmax Then Return V
        DSTFF(TVDebug, True, Name & " 数值出界=" & V & ", 已修改=" & DF, 0)
        ' An out-of-range byte is repaired in the array itself, and the change is logged only when
        ' TVDebug is set.
        A(Z, P) = DF
        Return DF
    End Function
    Public Sub CHNo_init(ByVal CB As ComboBox, ByVal N As Integer, ByVal L As Integer)
        Forminit = True
        CB.Items.Clear()
        For I = 1 To N
            CB.Items.Add(I)
        Next
        ' Items run from 1 to N and L is zero-based, so L = 0 selects item 1. With L ≥ N nothing
        ' is selected.
        If L < N Then CB.SelectedIndex = L
        Forminit = False
    End Sub
End Module
