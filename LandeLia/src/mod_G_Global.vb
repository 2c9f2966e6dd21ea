' Declares process-wide state shared across forms: the server login result, machine identifiers,
' configuration objects, the main form, messaging settings and prices, and Imm32 imports with
' constants for switching input to Hangul.
Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Windows.Forms

''' <summary>
''' Module members are implicitly Shared, so each field holds one value for the whole process and
''' stays Nothing, False or zero until assigned.
''' </summary>
Module mod_G_Global
    '//----------------------------------------------------
    '//:: 선언부
    ' 자료, 공통변수
    '//----------------------------------------------------
    Public pUrl As String
    Public pLoginResult As AccountVm '서버에서 받아오는 값
    Public pMacAddress As String
    Public pDriveSerial As String
    Public pCnf As clsConfigCommon

    Public pBCnf As BrowserConfig
    Public pIncreaseFlag As Boolean

    Public fMain As MainForm

    Public pNoticeSize As System.Drawing.Size
    Public pBizMessenserSize As System.Drawing.Size

    Public cOp As clsOperation
    Public cOp1 As clsOperation


    ''' <summary>
    ''' 한글버젼선언
    ''' </summary>
    ''' <remarks></remarks>
    Public Const IME_CMODE_NATIVE As Int32 = 1
    ''' <summary>
    ''' Hangul mode uses the native-mode value 1, so either constant selects Korean input.
    ''' </summary>
    Public Const IME_CMODE_HANGEUL As Int32 = 1
    Public Const IME_CMODE_ALPHANUMERIC As Int32 = 0
    Public Const IME_SMODE_NONE As Int32 = 0

    Public dsDATASET As DataSet
    Public dsDATATABLE As DataTable

#Region "_ 엑셀 변환 _"
    '//------------------------------------------
    '// 비즈메신서버
    '//------------------------------------------
    Public sBIZ_SERVER As String
    Public sBIZ_USERNAME As String
    Public bBIZ_USESMS As Boolean
    Public bBIZ_USELMS As Boolean
    Public bBIZ_USEMMS As Boolean
#End Region

#Region "_ 한글버젼 _"
    '//한글버젼선언
    Public Declare Function ImmGetContext Lib "Imm32.dll" (ByVal hwnd As IntPtr) As IntPtr
    ''' <summary>
    ''' The first argument is the handle from ImmGetContext, then conversion mode, then sentence
    ''' mode; a nonzero result means success.
    ''' </summary>
    Public Declare Function ImmSetConversionStatus Lib "Imm32.dll" (ByVal hIMC As IntPtr, ByVal dW1 As Integer, ByVal dW2 As Integer) As Integer
#End Region


    '쪽지 발송 가격정책
    Public lBIZ_SMSPRICE As Long
    Public lBIZ_LMSPRICE As Long
    Public lBIZ_MMSPRICE As Long

    '광고 조회시 적립하기
    Public bPLAYER_INCFLAG As Boolean

End Module
