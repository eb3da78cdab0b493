''' <summary>
''' Members are shared by every form for the whole run, so a change made in one form is seen by all
''' others.
''' </summary>
Module GLB
    Public Const VimBrightness As Integer = 10
    Public Const VimContrast As Integer = 0
    Public Const USB28Brightness As Integer = 147
    Public Const USB28Contrast As Integer = 48
    Public Const MMWhiteSpot As Integer = 160
    Public Const SMWhiteSpot As Integer = 240

    '普通变量/变量定义
    Public ImageExplore As Boolean = False
    Public languageID As Integer
    Public fileType As Integer	'File 1/ Report 2
    Public fileEXE As String	'程序所在路径?
    Public fileBase As String	'文件目录
    Public filePath As String	'图片路径名,会以程序所在路径开头?
    Public fileName_Path As String	'图片文件名
    Public fileName_noPath As String
    Public fileName0 As String
    Public fileBase0 As String
    Public fileNumber As String
    Public ReportType As Integer
    Public isCancel As Boolean
    Public deviceName As String
    Public formatName As String
    Public SSOption As Integer '0 16bit and 1 24bit
    Public Zones As Integer
    Public MMode As Integer
    Public HLite As Integer
    Public fBar As Integer	' 是否在一个solidworks button 上显示连接器图片,同时显示 IEC ID; 0 表示否,显示图片,1表示在一个solidworks button上显示 IEC ID
    Public AnalysisReportFormat As Integer = 0
    Public bBar As Boolean = False          '在ucamMain 中出现,初始化的过程中没有  fBar =1
    Public Form6SavedBitmap As Bitmap
    Public NotesSavedBitmap As Bitmap
    Public NWidth As Integer
    Public NHeight As Integer
    Public BValue As Integer
    Public CValue As Integer
    Public SValue As Integer
    ''' <summary>
    ''' All three are Integer; the As clause applies to every name in the list.
    ''' </summary>
    Public formatNumber, pWidth, pHeight As Integer
    Public bCali As Boolean
    Public Bitw As Integer	'高清摄像头支持的最大分辨率的宽和高, 代表 640*480 ~ 1920*1080 所有的摄像头, 已经软件限制只能使用1600*1200'
    Public Bith As Integer
    Public Bitw1 As Integer	 '这两个变量也是代表有无摄像头, 存放着 1600*1200, 为0 表示没有, 应为只有 MM-CCD-USB28
    Public Bith1 As Integer
    Public ErrCode As Integer
    Public ErrCode1 As Integer
    Public ReportBase As String

    Public AppPath As String
    Public bExp As Boolean = False
    Public b200 As Boolean = False

    '严格全局变量(不要随便将变量定义放到这上面, 可能会出编译错误), 已经在编译时能够自动初始化的(但可能需要重新赋值), 就不可以放到这
    Public Scount As Integer ' total number of pixels in a scratch: scount>= 4 pixels
    ''' <summary>
    ''' Both are Integer.
    ''' </summary>
    Public lx, ly As Integer ' the location of pixel scanning
    Public FocusMaxPoint As Long
    Public ScratchThreshold As Integer
    ''' <summary>
    ''' Bounds are upper limits, so this holds 1001 rows of 11 values, indices 0 to 1000 and 0 to
    ''' 10.
    ''' </summary>
    Public Scra(1000, 10) As Integer
    Public test As Integer
    Public xStart As Integer
    Public yStart As Integer
    Public xStart1 As Integer
    Public yStart1 As Integer

    Public CustomCriteria As String
    ''' <summary>
    ''' Holds 101 entries, indices 0 to 100, each Nothing until assigned.
    ''' </summary>
    Public iCriteria(100) As String ' dirt size criteria in 4x4 criteria
    Public iCD(100) As String
    ''' <summary>
    ''' &amp;H7F is 127.
    ''' </summary>
    Public BAnalysis As Integer = &H7F
    Public CAnalysis As Integer = 48

    Public bCMOS As Boolean = False
    Public b640 As Boolean = False
    Public bDog As Boolean = True
    Public bForm6 As Boolean = False
    Public AnalyzeOnFrozen As Boolean = False

    Public ImageFroze As Boolean = False
    Public Pbox3Valid As Boolean = False
    Public OptionFormLoaded As Boolean = False

   
    ''' <summary>
    ''' Report header fields start as empty strings, not Nothing, so they can be joined or measured
    ''' before the user fills them in.
    ''' </summary>
    Public strCompany As String = ""
    Public strLocation As String = ""
    Public strJobID As String = ""
    Public strOperator As String = ""
    Public strRackID As String = ""
    Public strCableID As String = ""
    Public strConnectorID As String = ""
    Public strFiberID As String = ""
    Public strComments As String = ""

    Public bsFilename As Boolean = False      '是否在 ucamMain 窗口中显示文件名? report name window is displayed and report is inserted
    Public oImage As Image = Nothing
    Public strFilename As String = ""
    Public bCompany As Integer
    Public bLocation As Integer
    Public bJobID As Integer
    Public bOperator As Integer
    Public bRackID As Integer
    Public bCableID As Integer
    Public bConnectorID As Integer
    Public bFiberID As Integer
    Public bComments As Integer
    Public bZ10 As Boolean = True 'zoom in limit
    Public bFindSavedFiles As Boolean = False
    Public bZoom As Boolean = False 'zoom in pbox2 pos
    Public vLeft As Integer = 3
    Public vTop As Integer = 27
    Public bWindowMax As Boolean = False    '输出结果窗口最大化, 在 form2 中定义这个变量 myBSearchStartup_DoWork() 和 Form2_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    Public SaveRatio As Single = 1
    Public MouseEvent As Integer = 0


    ''' <summary>
    ''' Uses only the primary screen's working area, so taskbar space is left out and other monitors
    ''' are ignored; the test is exact, so a width of 799 or 801 returns False.
    ''' </summary>
    Public Function IsScreenWidth800() As Boolean
        If System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Width = 800 Then
            IsScreenWidth800 = True
        Else
            IsScreenWidth800 = False
        End If
    End Function

End Module

''' <summary>
''' The fibre types that MMode holds: single mode and multimode.
''' </summary>
Public Enum MeasMode
    SM = 0
    MM = 1
End Enum
