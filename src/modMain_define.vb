' Holds program-wide shared state used by the other modules: the gDB database object, the
' logged-in user, the application path, license and configuration holders, and the tables for the
' user-defined and renamed fields. It also declares enums for form save modes, base-code kinds and
' asset status codes, plus the message strings the screens share.
Imports mjDBLibBase
Imports mjXmlConfig

Imports System.Data
Imports System.Drawing
Imports System.Collections

Module modMain_define
    ''' <summary>
    ''' Shared database object: MainDBOpen opens it and the patch code runs every query through it,
    ''' so it must be assigned before either is called.
    ''' </summary>
    Public gDB As mjDBBase

#Region "상수선언"
    '--- enumeration ----------------------------------
    Public Enum enmSaveMode
        SM_NONE = 0
        SM_ADDNEW = 1
        SM_EDIT = 2
        SM_COPY = 3
        SM_VIEW = 4
        SM_BATCH = 5
    End Enum

    '기본코드 관련 상수
    Public Enum enmBaseCodeType
        CD_ITEM = 0
        CD_ZONE = 1
        CD_DEPT = 2
    End Enum

    '자산 상태코드
    Public MAX_IDX_AssetStatType As Integer = 21
    Public COUNT_AssetStatType As Integer = 6
    ''' <summary>
    ''' The values are sparse (0, 10 to 12, 20 and 21), so a status cannot be used directly as a
    ''' 0-based index into a list of 6.
    ''' </summary>
    Public Enum enmAssetStatType
        CD_USE = 0
        CD_REPAIR = 10
        CD_LEND = 11
        CD_NOTUSE = 12
        CD_LOSS = 20
        CD_DEL = 21
    End Enum
    '--------------------------------------------------

    '--- struct ---------------------------------------
    Public Structure StructFormData
        Public SaveMode As enmSaveMode
        Public Code As String
        Public InParam() As String
        Public OutParam() As String
    End Structure

    '--------------------------------------------------
    Public Const ADD_FIELDS_COUNT As Integer = 8
    Public Const REN_FIELDS_COUNT As Integer = 3

    Public Structure structAddField
        Dim isShown As Boolean
        Dim itemName As String
        Dim isCard As Boolean
    End Structure

    Public Structure structRenField
        Dim fieldName As String
        Dim itemName As String
    End Structure
    Public Structure structUserData
        Dim UserCode As String           '사용자코드
        Dim UserName As String
        Dim UserID As String             '사용자 ID
        Dim UserDeptCode As String       '부서코드
        Dim UserDeptName As String       '부서명
        Dim UserDeptCodeWhr As String    '조회가능부서
        Dim UserAuthCode As String       '권한관리
        Dim UserAuthData As DataTable    '권한데이터
    End Structure

    Public g_LoginUser As structUserData
    '--------------------------------------------------

    Public Const g_sAppName As String = "자산관리Pro"
    ''' <summary>
    ''' Read once when the module starts; MainDBOpen appends \DBS\dbMain.db to it.
    ''' </summary>
    Public g_sAppPath As String = Application.StartupPath
    Public Const APP_CODE As Integer = 50
    Public g_bDemoUse As Boolean = True
    Public g_bOfflineReg As Boolean = False
    Public g_bOfflinePerReg As Boolean = False
    Public g_iPDALicense As Integer = 0
    ''' <summary>
    ''' VB array bounds are inclusive, so (7) gives 8 slots and (2) gives 3, matching the two count
    ''' constants above.
    ''' </summary>
    Public g_AddFids(7) As structAddField
    Public g_RenFids(2) As structRenField

    '환경변수
    Public gSvrCfg As New Hashtable
    Public gLocalCfg As XmlConfig

    '색상 환경
    Public APP_COLOR_GNDTOTAL As Color = Color.GreenYellow

    '기타 상수
    Public gCryptoKey() As Byte = System.Text.Encoding.ASCII.GetBytes("KEY_HERE")

    ' 2015.02.12 자산상태변경 코드정보 보유 
    Public g_AssetStatCode As ArrayList

#Region "메시지 상수"
    Public Const MSG_DEL_FAIL As String = "자료를 삭제 할 수 없습니다." & ControlChars.CrLf & "참조자료가 존재하거나, 삭제도중 오류가 발생했습니다."
    Public Const MSG_DEL_SELECT As String = "삭제할 자료를 먼저 선택해주세요."
    Public Const MSG_DEL_YN As String = "을(를) 정말로 삭제 하시겠습니까?"
    Public Const MSG_EDIT_SELECT As String = "수정할 자료를 먼저 선택해주세요."
    Public Const MSG_COPY_SELECT As String = "복사할 자료를 먼저 선택해주세요."
    Public Const MSG_EXP_EXCEL As String = "엑셀로 자료를 내보내기 하시겠습니까?"
    Public Const MSG_FIND_FAIL As String = "검색된 결과가 없습니다."
    Public Const MSG_NOT_FOUND_DATA As String = "데이터를 찾을 수 없습니다."
    Public Const MSG_OVER_SEQ As String = "등록건수가 한계를 초과하였습니다."
    Public Const MSG_SAVE_FAIL As String = "수정된 내용이 없거나, 자료저장을 실패하였습니다."
    Public Const MSG_SAVE_SUCC As String = "자료가 저장되었습니다."
    Public Const MSG_TITLE_NEW As String = " - 『신규등록』" & ControlChars.Tab
    Public Const MSG_TITLE_EDIT As String = " - 『수정』" & ControlChars.Tab
    Public Const MSG_TITLE_COPY As String = " - 『복사』" & ControlChars.Tab
#End Region
#End Region

End Module
