' Takes one or more license keys joined by "+" and records the features they unlock in the
' RegistInfo passed in, which the caller reads back through GetRegistInfo. The accept handler
' first compares each key with MainForm.CodeTilt. Otherwise it uses KeyDecoder and stores a trial
' code, registration date and limit date. Afterwards the registered-function list is refreshed
' from MainForm.
Option Strict Off
Option Explicit On

Imports System
Imports System.Windows.Forms

Imports draritro.cmnlib

Public Class GradeupForm

	Private m_registInfo As RegistInfo

	Public Sub New(ByVal _registInfo As RegistInfo)
		MyBase.New()
		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化を追加してください。
		m_registInfo = _registInfo
	End Sub

	Public ReadOnly Property GetRegistInfo() As RegistInfo
		Get
			Return m_registInfo
		End Get
	End Property

	Private Sub GradeupForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Me.Text = "機能の追加"

		tbxCode.Focus()
		txtRegistedFunctions.Text = MainForm.RegistedFunctions()
	End Sub

	Private Sub btnAccept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAccept.Click

		Dim decoder As New KeyDecoder()

		If Me.tbxCode.Text = "" Then
			MsgBox("ライセンスキーを入力してください。", MsgBoxStyle.Exclamation, MainForm.AppTitle)
			Return
		End If

		' Input is trimmed and uppercased before splitting, so "abc+def" gives two keys. Empty
		' pieces produced by "++" are processed like any other key.
		For Each strDecord As String In Me.tbxCode.Text.Trim().ToUpper().Split(New Char() {"+"c})
			If strDecord.ToUpper() = MainForm.CodeTilt Then

				If m_registInfo.TiltCode = MainForm.CodeTilt Then
					MsgBox("【" & MainForm.NameTilt & "】は既に追加されています。", MsgBoxStyle.Exclamation, MainForm.AppTitle)
				Else
					m_registInfo.TiltCode = MainForm.CodeTilt
					MsgBox("【" & MainForm.NameTilt & "】が追加されました。", MsgBoxStyle.Information, MainForm.AppTitle)
					Me.tbxCode.Clear()
				End If
			Else
				If decoder.DecordKey(strDecord) Then
					If decoder.App = 1 Then
						' A key counts only if its App is 1 and its LimitDate is today or later.
						' Anything else falls through to the invalid-key message.
						If decoder.LimitDate >= Now.Date() Then
							Select Case decoder.Opt
								Case 0		' TILT
									If m_registInfo.TrialTiltCode <> strDecord Then
										m_registInfo.TrialTiltCode = strDecord
										m_registInfo.TrialTiltRegistDate = Now.Date()
										' A LimitDays2 of zero keeps the key's own LimitDate as
										' the trial end. Otherwise the trial runs that many days
										' from today, so 30 gives today plus 30.
										If decoder.LimitDays2 = 0 Then
											m_registInfo.TrialTiltLimitDate = decoder.LimitDate()
										Else
											m_registInfo.TrialTiltLimitDate = DateAdd(DateInterval.Day, decoder.LimitDays2, Now.Date())
										End If
										MsgBox("【" & MainForm.NameTilt & "】が追加されました。" & vbNewLine & "　(試用期限：" & m_registInfo.TrialTiltLimitDate.Year & "/" & m_registInfo.TrialTiltLimitDate.Month & "/" & m_registInfo.TrialTiltLimitDate.Day & ")", MsgBoxStyle.Information, MainForm.AppTitle)
										Me.tbxCode.Clear()
									Else
										MsgBox("そのライセンスキーは既に使われています。", MsgBoxStyle.Information, MainForm.AppTitle)
									End If
							End Select
							' Every Opt value skips the invalid-key message here, including values
							' without a Case.
							Continue For
						End If
					End If
				End If

				MsgBox("無効なライセンスキーです。【" & strDecord & "】", MsgBoxStyle.Exclamation, MainForm.AppTitle)
			End If

		Next
		txtRegistedFunctions.Text = MainForm.RegistedFunctions()
		tbxCode.Clear()
		tbxCode.Focus()
	End Sub

	Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Close()
	End Sub
End Class
