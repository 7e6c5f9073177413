''' <summary>
''' Maintains zones: each zone slot J, taken from the order list E0P, holds E0Mn(J) channel members
''' in E0M(J, ·). AFE0_ANAset drops members whose CH(·,32) byte is not 1, drops zones left empty,
''' and rebuilds one zone if none remain. AFE0setup fills three grids: the zone list, the members of
''' the chosen zone, and the channels not in that zone. The member pass marks members in E0UU and
''' builds E0UP, which the channel grid reads, so 更新DGME0 must run before 更新DGU.
''' </summary>
Module AFE0_Setup
'--------------------- AFE0 区域 --------------------
Sub AFE0_ANAset() '由通道的禁止,更新区域成员,并更新区域名称
    Dim Ix,J,Jn ,K,Z As Integer
    '---------------------------------------------
    Dim TT(100) as integer
    Dim Nz, E0buf as Integer
    '---------
    For Ix = 0 To E0num - 1
        J = E0P(Ix)
        Jn = E0Mn(J)
        K = 0
        ' Members with CH(member,32)=1 are copied into TT and back in their original order; e.g.
        ' [3,7,9] with channel 7 not 1 becomes [3,9].
        For Z=0 To Jn-1 '这几个循环功能：检出删除的通道,并在成员里删除
            E0buf=E0M(J,Z)
            Nz = CH(E0buf,32)
            If Nz = 1 Then
                TT(K) = E0buf
                K = K + 1
            End If
        Next Z
        E0Mn(J) = K
        For Z = 0 To K - 1
            E0M(J,Z) = TT(Z)
        Next Z
    Next Ix
    '-----------------------------------------
    Dim E0buf1(15)as Integer
    Dim J0 As Integer
    K = 0
    For Ix = 0 To E0num - 1
        J = E0P(Ix)
        J0 = E0Mn(J)
        ' Zones left empty lose their name and E0z flag and are left out of the new E0P order.
        If J0 > 0 Then
            E0buf1(K) = J
            K = K + 1
        Else
            E0Namebuf(J) = ""
            E0z(J) = 0
            DSTFS(TVDebug, 1, "区域" & Ix + 1 & "成员為0", 0)
        End If
    Next 
    ' With no zone left, one zone is rebuilt in slot CHAI(0), with that same value as its single
    ' member, and named Zone 1.
    If K = 0 Then
        J=CHAI(0)
        E0P(0)=J
        E0Mn(J)=1
        E0z(J)=1
        E0M(J,0)=J
        E0Namebuf(J)="Zone 1" 
        E0num = 1
    Else
        E0num = K
        For Ix = 0 To K - 1
            E0P(Ix) = E0buf1(Ix)
        Next Ix
    End If

    With AFE0区域
        DGV更新(.DGV, E0Namebuf, E0num, "", 1, E0DGV, E0P) 
    End With
End Sub
Function AFE0setup(ByVal 建列表 As Boolean, ByVal 列号 As Integer) As Boolean 
    With AFE0区域
        If 建列表 Then
            DGV更新(.DGV, E0Namebuf,E0num, "", 1, E0DGV, E0P) 
        End If
        更新DGME0(E0P(列号), E0M, E0Mn, E0UU, .DGVM, CHname, CHP,E0Mp)
        更新DGU(.DGVU, CHname, CHDn + CHAn, E0UU, E0UP,CHDI)
        Try
            ' Selecting the first row fails when the grid is empty, and that error is ignored.
            .DGVU.Rows(0).Cells(0).Selected = True
        Catch ex As Exception
        End Try
        BN状态更新(.DGVM, .DGVU , .BNIns, .BNMove,.BNup,.BNdown,16)
        BNadddel_set(.BNAdd, .BNdel, E0num,16)
    End With
    Forminit = False
    Return Runcode
End Function
Sub BNadddel_set(Bnadd As System.Windows.Forms.Button,Bndel As System.Windows.Forms.Button   , 列表数 As Integer,最大列表数 As Integer)
    ' Delete needs more than one list, and Add is disabled only at exactly the maximum, which is
    ' 16 for zones.
    If 列表数 > 1 Then
        Bndel.Enabled = True
    Else
        Bndel.Enabled = False
    End If
    If 列表数 = 最大列表数 Then
        Bnadd.Enabled = False
    Else
        Bnadd.Enabled = True
    End If
End Sub
Sub AFE0bnset()
    With AFE0区域
        If E0num > 1 Then
            .BNDel.Enabled = True
        Else
            .BNDel.Enabled = False
        End If
        If E0num = 16 Then
            .BNAdd.Enabled = False
        Else
            .BNAdd.Enabled = True
        End If
    End With
End Sub
''' <summary>
''' Lists the members of zone slot 列号 as numbered rows with channel names and marks each member in
''' UU. It restores the row saved in E0Mp for that zone, or row 0 when that row is past the end.
''' </summary>
Sub 更新DGME0(ByVal 列号 As Integer, MM(,) As Integer, MMn() As Integer, UU() As Integer, DGM As System.Windows.Forms.DataGridView, Name() As String, ExP() As Integer, PPP() As Integer)
    Dim N,X,Y As Integer
    Dclear(UU)
    N = MMn(列号)  
    Forminit = True
    With DGM
        .Rows.Clear()
        If N <> 0 Then
            For X = 0 To N - 1
                .Rows.Add(1)
                .Rows(X).Cells(0).Value = X + 1
                Y = MM(列号, X)
                .Rows(X).Cells(1).Value = Name(Y)
                UU(Y) = 1
            Next X

            Try
                Y=E0Mp(列号)
                If Y < N  Then
                    .Rows(Y).Cells(0).Selected = True 
                Else
                    .Rows(0).Cells(0).Selected = True
                End If
            Catch ex As Exception
            End Try
        End If
    End With
    E0UP更新P4
    Forminit = False
End Sub
Sub E0UP更新P4()
    Dim N As Integer=0
    Dim K As Integer
    Dclear(E0UP)
    ' Digital channels are offered only when WW02(92) is 2, while analog channels are always
    ' offered. In both cases a channel is listed only when it is not marked in E0UU, and E0DGVUnn
    ' ends up holding the count.
    If WW02(92) =2 Then
        If CHDn > 0 Then
            For N1 As Integer = 0 To CHDn - 1
                K = CHDI(N1)
                If E0UU(K) = 1 Then
                    Continue For
                End If
                E0UP(N) = K
                N = N + 1
            Next N1
        End If
    End If
    If CHAn > 0 Then
        For N1 As Integer = 0 To CHAn - 1
            K=CHAI(N1)
            If E0UU(K) = 1 Then
                Continue For
            End If
            E0UP(N) = K
            N = N + 1
        Next N1
    End If
    E0DGVUnn = N
End Sub
Sub 更新DGU(ByVal DGU As System.Windows.Forms.DataGridView,ByVal NAME() As String, ByVal N As Integer, ByVal UU() As Integer, ByRef UP() As Integer,ByVal II() As Integer)
    Forminit = True
    With DGU
        Dim N1, L As Integer
        N1 = 0 : .Rows.Clear()
        ' Rows come from E0UP and E0DGVUnn as left by E0UP更新P4.
        If E0DGVUnn <> 0 Then
            For N1 = 0 To E0DGVUnn - 1
                L = E0UP(N1)
                .Rows.Add(1)
                .Rows(N1).Cells(0).Value = NAME(L)
            Next
            .RefreshEdit()
        End If
    End With
    Forminit = False
End Sub
Sub D刷新(ByVal DGV As System.Windows.Forms.DataGridView, ByVal DGVUp As Integer, D() As Integer)
    Dim N As Integer
    N = DGV.Rows.Count
    If N <> 0 Then
        ' Removes entry DGVUp by shifting later entries down one place, up to the grid's row
        ' count, so D needs at least N + 1 elements. E.g. [a,b,c,d] with DGVUp 1 and 3 rows
        ' becomes [a,c,d,d].
        For X As Integer = DGVUp To N - 1
            D(X) = D(X + 1)
        Next X
    End If
End Sub
'------------------ AFE0 END -------------------
End Module
