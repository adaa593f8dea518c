' Gathers the Win32 declarations, shared constants and small helpers that the rest of the library
' calls. The declarations cover window activation and placement, thread input attachment, cursor
' position and timing. The constants give fixed codes for termination reasons, personalities,
' keyboard commands, variable types, load/save operations and colours. TimeStr turns a count of
' seconds into clock text, and nWarn sends its message text to nMsgbox. nMsgbox launches an
' external msgbox program through Shell. The only shared mutable state is gMMI32WarnOnceAlready,
' which the first nWarn call sets.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Module MMI32OCX_Module
	'	Module Name:
	'		MMI32axt.BAS
	'
	Public Structure POINTAPI
		''' <summary>
		''' VB.NET Integer is 32 bits, so the two fields match the layout of the Win32 POINT that
		''' GetCursorPos, ScreenToClient and ClientToScreen fill in through ByRef.
		''' </summary>
		Dim x As Integer
		Dim y As Integer
	End Structure
	
	Public Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Integer)
	''' <summary>
	''' The A alias is the ANSI entry point, and a Declare with no charset modifier marshals String
	''' as ANSI, so the two agree.
	''' </summary>
	Public Declare Sub OutputDebugString Lib "kernel32"  Alias "OutputDebugStringA"(ByVal lpOutputString As String)
	Public Declare Function PostMessage Lib "user32"  Alias "PostMessageA"(ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
	Public Declare Function GetCursorPos Lib "user32" (ByRef lpPoint As POINTAPI) As Integer
	Public Declare Function SetCursorPos Lib "user32" (ByVal x As Integer, ByVal y As Integer) As Integer
	Public Declare Function ScreenToClient Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer
	Public Declare Function ClientToScreen Lib "user32" (ByVal hwnd As Integer, ByRef lpPoint As POINTAPI) As Integer
	Public Declare Function GetTickCount Lib "kernel32" () As Integer
	Public Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hwnd As Integer, ByRef lpdwProcessId As Integer) As Integer
	Public Declare Function AttachThreadInput Lib "user32" (ByVal idAttach As Integer, ByVal idAttachTo As Integer, ByVal fAttach As Integer) As Integer
	Public Declare Function GetForegroundWindow Lib "user32" () As Integer
	Public Declare Function SetForegroundWindow Lib "user32" (ByVal hwnd As Integer) As Integer
	Public Declare Function IsIconic Lib "user32" (ByVal hwnd As Integer) As Integer
	Public Declare Function ShowWindow Lib "user32" (ByVal hwnd As Integer, ByVal nCmdShow As Integer) As Integer
	Public Declare Function SetWindowPos Lib "user32" (ByVal hwnd As Integer, ByVal hWndInsertAfter As Integer, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal wFlags As Integer) As Integer
	Public Const SW_SHOW As Short = 5
	Public Const SW_RESTORE As Short = 9
	''' <summary>
	''' The SWP values are single-bit flags, combined with Or into the wFlags argument of
	''' SetWindowPos. For example, SWP_NOMOVE Or SWP_NOSIZE gives &amp;H3.
	''' </summary>
	Public Const SWP_NOMOVE As Integer = &H2
	Public Const SWP_NOSIZE As Integer = &H1
	Public Const SWP_SHOWWINDOW As Integer = &H40
	Public Const SWP_NOACTIVATE As Integer = &H10
	Public Const SWP_HIDEWINDOW As Integer = &H80
	''' <summary>
	''' These go in hWndInsertAfter of SetWindowPos, and the Short values widen to Integer there, so
	''' -1 stays -1.
	''' </summary>
	Public Const HWND_TOP As Short = 0
	Public Const HWND_TOPMOST As Short = -1

	Public Const TERM_Normal As Short = 0
	''' <summary>
	''' TERM_Normal and TERM_MMI32_Closed share the value 0, so a code of 0 cannot tell them apart.
	''' </summary>
	Public Const TERM_MMI32_Closed As Short = 0
	Public Const TERM_MMI32_ComThreadErr As Short = 2
	Public Const TERM_MMI32_ComThreadTerm As Short = 4
	Public Const TERM_MMI32_AutoKill As Short = 6
	Public Const TERM_MMI32_UserKill As Short = 8
	Public Const TERM_OCX_ComInitErr As Short = 10

	Public Const MMI32_MAIN_SCREEN As Short = 0
	Public Const MMI32_FULL_SCREEN As Short = 5

	Public Const MMI32_GenericPersonality As Short = 0
	''' <summary>
	''' Several personality names are aliases with the same value, so Select Case on these values
	''' sees them as one case.
	''' </summary>
	Public Const MMI32_HoneywellPersonality As Short = 1
	Public Const MMI32_HW_TDC3000Pers As Short = 1
	Public Const MMI32_WestinghousePersonality As Short = 2
	Public Const MMI32_WestWDPFPers As Short = 2
	Public Const MMI32_FR_ProvoxPers As Short = 3
	Public Const MMI32_HW_GUSPers As Short = 4
	Public Const MMI32_BI90Pers As Short = 5
	Public Const MMI32_DeltaVPers As Short = 6
	Public Const MMI32_AbbMod300Pers As Short = 7
	Public Const MMI32_ExperionPers As Short = 8

	Public Const MMI32_Hardware As Short = 1
	Public Const MMI32_Software As Short = 2

	Public Const KBDCMD_LEDon As Short = 100
	Public Const KBDCMD_LEDoff As Short = 102
	Public Const KBDCMD_SKey As Short = 104
	Public Const KBDCMD_SetKbdFocus As Short = 106
	Public Const KBDCMD_SilenceAlms As Short = 108
	Public Const KBDCMD_QuerryKeySwitch As Short = 110
	Public Const KBDCMD_SetWindowTop As Short = 200

	Public Const MMI32_Reg_Keyboard As Short = 10000
	Public Const MMI32_Install_Global_Hook As Short = 10101
	Public Const MMI32_UnInstall_Global_Hook As Short = 10102
	Public Const MMI32_Kbd_Hook_OK As Short = 10103
	Public Const MMI32_Kbd_Hook_QUIT As Short = 10104

	Public Const MMI32_APTO_All As Short = 10
	Public Const MMI32_APTO_Person As Short = 20
	Public Const MMI32_APTO_PersonAndDDN As Short = 30
	Public Const MMI32_APTO_PersonAndType As Short = 40
	Public Const MMI32_APTO_PersonTypeAndDDN As Short = 50
	Public Const MMI32_APTO_TYPE As Short = 60
	Public Const MMI32_APTO_DDN As Short = 70
	Public Const MMI32_APTO_TypeAndDDN As Short = 80

	Public Const MMI32_SSM_Mine As Short = -1
	Public Const MMI32_SSM_ALL As Short = -2
	Public Const MMI32_SSM_ONLYME As Short = -3
	Public Const MMI32_SSM_LAUNCH_FACEPLATE As Short = 255
	Public Const MMI32_SSM_Switch_DDN As Short = 500

	Public Const MMI32_VarType_Double As Short = 1
	Public Const MMI32_VarType_Single As Short = 2
	Public Const MMI32_VarType_Long As Short = 3
	Public Const MMI32_VarType_Logical As Short = 4
	Public Const MMI32_VarType_Char As Short = 5
	Public Const MMI32_VarType_Byte As Short = 6
	Public Const MMI32_VarType_String As Short = 7
	Public Const MMI32_VarType_BAD As Short = 255

	Public Const MMI32_BadFloat As Double = -1234.1234
	Public Const MMI32_BadLong As Short = -1234

	Public Const MMI32_Load_IC As Short = 2
	Public Const MMI32_Load_SSF As Short = 3
	Public Const MMI32_Load_SS As Short = 4
	Public Const MMI32_Load_PF As Short = 5
	Public Const MMI32_Load_TBT As Short = 11
	Public Const MMI32_Save_IC As Short = 6
	Public Const MMI32_Save_SSF As Short = 7
	Public Const MMI32_Save_SS As Short = 8
	Public Const MMI32_Save_PF As Short = 9
	Public Const MMI32_Save_TBT As Short = 10

	''' <summary>
	''' t counts seconds and is ByRef, so the day loop below changes the caller's variable. For
	''' example, t=90061 gives hrs=25, and the loop leaves hrs=1 and t=3661. Then mins is
	''' (3661-3600)\60=1 and sec is 1, giving "01:01:01", while the caller's t is now 3661.
	''' </summary>
	Public Function TimeStr(ByRef t As Double, Optional ByRef b24 As Boolean = True) As String
		Dim hrs, mins As Long
		Dim sec As Integer
		Dim ampm As String
		Dim TS As String
		
		' Zero returns fixed text at once; any other value that yields hour 0 goes through the
		' formatting below instead.
		If (t = 0) Then
			If (b24) Then
				TimeStr = "00:00:00"
			Else
				TimeStr = "00:00:00 AM"
			End If
			Exit Function
		End If
		
		ampm = " AM"
		hrs = CLng(t) \ 3600
		Do While (hrs >= 24)
			hrs = hrs - 24
			t = t - 86400#
		Loop 
        ' CLng and CInt round to the nearest even value rather than truncating. For t=59.5, CLng
        ' gives 60, so mins=1 and sec=CInt(-0.5)=0, which gives "00:01:00".
        mins = CLng(t - (hrs * 3600)) \ 60
        sec = CInt(t - (hrs * 3600) - (mins * 60))
		If Not b24 Then
			' In 12-hour mode, hours 13 to 23 drop by 12 and hour 12 stays 12, both marked PM.
			' Hour 0 keeps "00" with AM.
			If (hrs >= 12) Then
				If (hrs > 12) Then hrs = hrs - 12
				ampm = " PM"
			End If
		End If
		' "D2" pads each part to two digits, so 1 becomes "01".
		TS = hrs.ToString("D2") & ":" & mins.ToString("D2") & ":" & sec.ToString("D2")
		If Not b24 Then
			TS = TS & ampm
		End If
		TimeStr = TS
	End Function

	'========================================
	' file existence
	' *******************************************
	'   FileExists
	'
	' *******************************************
	Public Function FileExists(ByRef szPath As String) As Boolean
		FileExists = System.IO.File.Exists(szPath)
	End Function
	' *******************************************
	'   End FileExists
	' *******************************************
	' *******************************************
	'   nWarn
	'  display a warning dialog only once. (or beep newp)
	' *******************************************
	Public gMMI32WarnOnceAlready As Boolean
    ''' <summary>
    ''' The first call sets the global flag whatever bOnce is. After that, a call with bOnce True
    ''' returns silently, while a call with bOnce False still beeps and may show the message.
    ''' </summary>
    Public Sub nWarn(ByRef bOnce As Boolean, ByRef bShowDlg As Boolean, Optional ByRef szMsg As String = "")
        If (bOnce And gMMI32WarnOnceAlready) Then
            Exit Sub
        End If
        If Not gMMI32WarnOnceAlready Then
            gMMI32WarnOnceAlready = True
        End If
        Beep()
        ' With no dialog the call beeps twice in total, and with a dialog it beeps once before
        ' nMsgbox runs.
        If Not bShowDlg Then
            Beep()
            Exit Sub
        End If
        nMsgbox(szMsg)
    End Sub
	' *******************************************
	'   End nWarn
	' *******************************************
    ' *******************************************
    '   nMsgbox
    ' *******************************************
    Public Sub nMsgbox(ByRef szMsg As String, Optional ByRef nMsTimeout As Short = -1)
        Dim sz As String
        Dim to_ As Integer

        ' The timeout is given in seconds and becomes milliseconds here: 5 becomes 5000. Any
        ' negative value becomes -1, which is also the default.
        to_ = nMsTimeout * 1000
        If nMsTimeout < 0 Then
            to_ = -1
        End If
        ' Str puts a leading space before non-negative numbers, so a 5-second timeout builds
        ' "msgbox  5000, text".
        sz = "msgbox " & Str(to_) & ", " & szMsg

        ' The msgbox program is started without waiting, so this returns at once and the process
        ' ID that Shell returns is dropped.
        Shell(sz, AppWinStyle.MinimizedFocus, False)
    End Sub
    ' *******************************************
    '   End nMsgbox
    ' *******************************************
	Public Const TWIPS As Short = 15

    ''' <summary>
    ''' The colours are in Win32 COLORREF order, &amp;H00BBGGRR, so red sits in the low byte.
    ''' ORANGE, &amp;H80FF, is red FF with green 80.
    ''' </summary>
    Public Const BLACK As Integer = &H0
    Public Const RED As Integer = &HFF
    Public Const GREEN As Integer = &HFF00
    Public Const YELLOW As Integer = &HFFFF
    Public Const BLUE As Integer = &HFF0000
    Public Const MAGENTA As Integer = &HFF00FF
    Public Const CYAN As Integer = &HFFFF00
    Public Const ORANGE As Integer = &H80FF
    Public Const WHITE As Integer = &HFFFFFF
    '
    Public Const HALF_RED As Integer = &H80
    ''' <summary>
    ''' The half colours use 80 in each channel they set, except HALF_BLUE, which is blue AA with
    ''' green 11.
    ''' </summary>
    Public Const HALF_GREEN As Integer = &H8000
    Public Const HALF_YELLOW As Integer = &H8080
    Public Const HALF_BLUE As Integer = &HAA1100
    Public Const HALF_MAGENTA As Integer = &H800080
    Public Const HALF_CYAN As Integer = &H808000
    Public Const HALF_WHITE As Integer = &H808080
	
End Module
