' Turns an error category and numeric code into a single display message held in msg, which the
' Err_Msg property exposes to callers. The first category-and-code constructor looks the text up
' by resource key through Venus.RM.GetString. The second appends text supplied by the caller
' instead. In both, the message starts with a bracketed prefix naming the category and the code.
' Any category and code pair not listed in a constructor leaves msg as the empty string it starts
' with.
#Region "My Exception class"
Public Class MyException
	Inherits System.Exception

	''' <summary>
	''' Categories that select the prefix and the set of valid codes. TVWall has no case in either
	''' constructor, so it always yields an empty message.
	''' </summary>
	Enum Err_Class_t As Short
		RS232
		i1d3
		Calibration
		TVWall
		Project
		Tool
		Meter
		TestPattern
		ManualAdjust
		Others
	End Enum

	''' <summary>
	''' None of the constructors shown assign this field.
	''' </summary>
	Public ex As System.Exception
	''' <summary>
	''' Starts as "" so that Err_Msg returns an empty string rather than Nothing when no case
	''' matches.
	''' </summary>
	Public msg As String = ""

	''' <summary>
	''' Typed Object, but the setter stores into a String field, so any value assigned is converted
	''' to String on assignment.
	''' </summary>
	Public Property Err_Msg() As Object
		Get
			Err_Msg = msg
		End Get
		Set(ByVal value As Object)
			msg = value
		End Set
	End Property

	''' <summary>
	''' Only sets up the base exception; msg stays "".
	''' </summary>
	Public Sub New()
	End Sub

	''' <summary>
	''' The message argument is not stored in msg or passed to the base class, so Err_Msg returns
	''' "".
	''' </summary>
	Public Sub New(ByVal message As String)
	End Sub

	''' <summary>
	''' Neither message nor inner is kept; msg stays "" and ex is not set.
	''' </summary>
	Public Sub New(ByVal message As String, ByVal inner As System.Exception)
	End Sub

	''' <summary>
	''' Picks the category first and then the code, and builds "[prefix code] " followed by the
	''' localized text. For example, Calibration with code 120 gives "[C120] " followed by the
	''' resource string IDS_ErrMsg_C_120. Although the parameters are ByRef, neither is modified.
	''' </summary>
	Public Sub New(ByRef Err_Class As Err_Class_t, ByRef Err_code As Integer)
		Select Case Err_Class
			' RS232 and i1d3 keep a spaced prefix, for example "[RS232 - 100] ".
			Case Err_Class_t.RS232
				Select Case Err_code
					Case 100
						msg = "[RS232 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_RS232_100")
					Case 101
						msg = "[RS232 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_RS232_101")
					Case 102
						msg = "[RS232 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_RS232_102")
					Case 200
						msg = "[RS232 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_RS232_200")
					Case 201
						msg = "[RS232 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_RS232_201")
				End Select

			Case Err_Class_t.i1d3
				Select Case Err_code
					Case 100
						msg = "[i1d3 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_i1d3_100")
					Case 101
						msg = "[i1d3 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_i1d3_101")
					Case 200
						msg = "[i1d3 - " & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_i1d3_200")
				End Select

			Case Err_Class_t.Calibration
				Select Case Err_code
					Case 100
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_100")
					Case 101
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_101")
					Case 111
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_111")
					Case 120
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_120")
					Case 121
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_121")
					Case 122
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_122")
					Case 201
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_201")
					Case 301
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_301")
					Case 501
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_501")
					Case 510
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_510")
					Case 530
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_530")
					' Code 601 reads its text from a key in the IDS_CalMsg group rather than the
					' IDS_ErrMsg_C group.
					Case 601
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_CalMsg_F_ABL_002")
					Case 999
						msg = "[C" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_C_999")
				End Select

			Case Err_Class_t.Project
				Select Case Err_code
					Case 100
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_100")
					Case 101
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_101")
					Case 102
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_102")
					Case 103
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_103")
					Case 200
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_200")
					Case 201
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_201")
					Case 300
						msg = "[P" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_P_300")
				End Select
			Case Err_Class_t.Tool
				Select Case Err_code
					Case 100
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_100")
					Case 101
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_101")
					Case 102
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_102")
					Case 103
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_103")
					Case 200
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_200")
					Case 201
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_201")
					Case 202
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_202")
					Case 203
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_203")
					Case 204
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_204")
					Case 250
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_250")
					Case 251
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_251")
					Case 252
						msg = "[T" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_T_252")
				End Select
			' Meter, TestPattern and ManualAdjust all use the "A" prefix, so only their code
			' ranges (100, the 200s and the 300s) tell them apart in the message.
			Case Err_Class_t.Meter
				Select Case Err_code
					Case 100
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_100")
				End Select

			Case Err_Class_t.TestPattern
				Select Case Err_code
					Case 200
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_200")
					Case 201
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_201")
					Case 202
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_202")
				End Select
			Case Err_Class_t.ManualAdjust
				Select Case Err_code
					Case 300
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_300")
					Case 301
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_301")
					Case 302
						msg = "[A" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_A_302")
				End Select
			' Others defines only code 100.
			Case Err_Class_t.Others
				Select Case Err_code
					Case 100
						msg = "[O" & Err_code & "] " & Venus.RM.GetString("IDS_ErrMsg_O_100")
				End Select
		End Select
	End Sub

	''' <summary>
	''' Uses ErrMsg as the message body instead of a resource string, with a spaced prefix such as
	''' "[C - 119] ". Only codes ending in 19, 29 or 99 are matched here. Meter, Others and TVWall
	''' have no case in this constructor, so for them msg stays "".
	''' </summary>
	Public Sub New(ByRef Err_Class As Err_Class_t, ByRef Err_code As Integer, ByRef ErrMsg As String)
		Select Case Err_Class
			Case Err_Class_t.RS232
				Select Case Err_code
					Case 199
						msg = "[RS232 - " & Err_code & "] " & ErrMsg
				End Select
			Case Err_Class_t.i1d3
				Select Case Err_code
					Case 199
						msg = "[i1d3 - " & Err_code & "] " & ErrMsg
				End Select
			Case Err_Class_t.Calibration
				Select Case Err_code
					Case 119
						msg = "[C - " & Err_code & "] " & ErrMsg
					Case 129
						msg = "[C - " & Err_code & "] " & ErrMsg
					Case 529
						msg = "[C - " & Err_code & "] " & ErrMsg
					' Unlisted Calibration codes fall through without changing msg.
					Case Else
				End Select
			Case Err_Class_t.Project
				Select Case Err_code
					Case 199
						msg = "[P - " & Err_code & "] " & ErrMsg
					Case 299
						msg = "[P - " & Err_code & "] " & ErrMsg
					Case 399
						msg = "[P - " & Err_code & "] " & ErrMsg
				End Select
			Case Err_Class_t.Tool
				Select Case Err_code
					Case 299
						msg = "[T - " & Err_code & "] " & ErrMsg
				End Select
			Case Err_Class_t.TestPattern
				Select Case Err_code
					Case 299
						msg = "[A - " & Err_code & "] " & ErrMsg
				End Select
			Case Err_Class_t.ManualAdjust
				Select Case Err_code
					Case 399
						msg = "[A - " & Err_code & "] " & ErrMsg
				End Select
		End Select
	End Sub
End Class
#End Region
