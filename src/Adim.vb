'全局变量 (Globals shared by every module)
Module Adim
    ''' <summary>
    ''' Many calls leave their result in Runcode, and the shown handlers skip their writes while
    ''' Forminit is True, which code sets while it fills controls.
    ''' </summary>
    Public Runcode As Boolean, Runng As String = "", P As Integer, Errn As Integer
    Public Forminit As Boolean, Working As Boolean
    Public FreqPP As Integer, FreqPPA As Integer, DGV1RI As Integer, DGV2RI As Integer
    Public F6DGV1edit As String = "0", DGV信道数1 As Integer = 16
    '信道  1..256
    Public CH(256, 71) As Byte, CHname(256) As String
    ''' <summary>
    ''' CHDI and CHAI map grid rows to channel slots for the digital and analog grids; CHDn and CHAn
    ''' give how many rows each grid holds.
    ''' </summary>
    Public CHz(256) As Integer, CHP(256) As Integer, CHDI(256) As Integer, CHAI(256) As Integer
    Public CHDn As Integer, CHAn As Integer
    'E0 区域 16
    Public E0P(16) As Integer, E0z(16) As Integer, E0M(16, 16) As Integer, E0Mn(16) As Integer
    Public E0Namebuf(16) As String, E0num As Integer, E0Mp(16) As Integer
    Public E0UU(256) As Integer, E0UP(256) As Integer, E0DGV As Integer, E0DGVUnn As Integer
    'E1 扫描列表 32
    Public E1P(32) As Integer, E1z(32) As Integer, E1M(32, 16) As Integer, E1Mn(32) As Integer
    Public E1Namebuf(32) As String, E1num As Integer, E1Mp(32) As Integer
    Public E1UU(256) As Integer, E1UP(256) As Integer, E1DGV As Integer, E1DGVUnn As Integer, E1DGM As Integer
    Public Scan(32, 90) As Byte
    'E4 联系人 200
    Public E4P(200) As Integer, E4z(200) As Integer, E4ID(200) As Integer, E4TY(200) As Integer
    Public E4Namebuf(200) As String, E4num As Integer
    'E5 接收组 32
    Public E5P(32) As Integer, E5z(32) As Integer, E5M(32, 16) As Integer, E5Mn(32) As Integer
    Public E5Namebuf(32) As String, E5num As Integer
    'E7 加密 30
    Public E7P(30) As Integer, E7Z(30) As Integer, E7ID(30) As Integer, E7KTY(30) As Integer, E7nn(30) As Integer
    Public E7Namebuf(30) As String, E7密钥List(30) As String, E7num As Integer, DataE7(30, 68) As Byte
    'EM 数字告警 16
    Public EMP(16) As Integer, EMz(16) As Integer, EMNamebuf(16) As String, EMnum As Integer, DataEM(16, 47) As Byte
    'EML 短信 32
    Public EMLP(32) As Integer, EMLz(32) As Integer, EMLNamebuf(32) As String, EMLnum As Integer, DataML(32, 515) As Byte
    '机型
    Public ModelType As Integer = 1, Modelname As String = "", ModelList(20) As String, Modeln As Integer
    Public ModelTXT As Integer, ModelnameSetting As String = "", ModelnameR As String = "", MCUname As String = "TS"
    Public MCUversionR As String = "", MCUdateR As String = "", MCUdate As String = "", MCUupdata As String = ""
    Public MCUversion As String = "", MCUversionDF As String = "V1.00", MCUdateDF As String = "2026-01-01"
    Public ProgVer As String = "V1.0 ", ProgDate As String = "2026-12-15", ProgDateDF As String = "2026-12-15"
    '频段
    Public FreqBand As Integer = 1, F起始频率 As Double = 400, F终止频率 As Double = 480
    Public CHFreqStart As Double = 400, CHFreqStop As Double = 480
    Public WorkENC As Boolean = False, WorkENG As Boolean = False, WorkTK As Boolean = True, WorkVOX As Boolean = True
    Public LogonLoad As Boolean, MimaCheck As Boolean
    Public PathNewLoad As String = Application.StartupPath & "\Default.dat"
    Public LBcallTY As Integer, KeyNoneIndex As Integer = 17, OKClist(200) As Integer
    Public KP指定信道(256) As Integer, KP指定信道n As Integer
    Public TCTabPages语言index(30) As Integer
    ''' <summary>
    ''' Passes the debug switch TVDebug to calls that take a write flag.
    ''' </summary>
    ReadOnly Property DPwrite As Boolean
        Get
            Return Csetting.TVDebug
        End Get
    End Property
    ''' <summary>
    ''' Power names come from the language table: item 244 for i = 0 and 245 for i = 1.
    ''' </summary>
    Function 功率表(ByVal i As Integer) As String
        Return LangStr(244 + i)
    End Function
End Module
