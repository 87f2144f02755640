Imports System.IO 'Directoryを使うので必要（ソフトのフォルダにPATしてるならいらない）
Imports System.Globalization 'UKの初期設定専用
Imports System.Threading				'動的多言語化のサポートライブラリ

Namespace SkinMaker
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SkinSetting
	Inherits System.Windows.Forms.Form

	'Windowsフォーム デザイナが必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 次のプロシージャは Windows フォーム デザイナで必要です。
	'Windows フォーム デザイナを使用して変更できます。  
	'コード エディタを使って変更しないでください。

	'スキン定義
	Public hasSkin As New Hashtable() 'スキン設定
	Public hasAnime As New Hashtable() 'アニメーションスキン設定
	Public hasRandom As New Hashtable() 'ランダムスキン設定
	Public hasDigital As New Hashtable() 'デジタルスキン設定
	Public hasText As New Hashtable() 'テキストスキン設定
	Public strBase As New SkinBase()	 'ベース設定
	Public oldName As String = ""			'古いスキン名称
	''' <summary>
	''' This starts False, so the form is not treated as loading until the flag is set.
	''' </summary>
	Public flgLoading As Boolean = False '読み込み中
	''' <summary>
	''' Images and sounds are held as Object values here as well, so each read has to cast to the
	''' expected type.
	''' </summary>
	Public SkinImg As New Hashtable()	'スキン画像
	Public SkinSnd As New Hashtable()	'スキンサウンド

	''' <summary>
	''' This starts False when the form is built.
	''' </summary>
	Public flgChange As Boolean = False
	''' <summary>
	''' The version is kept as a String, so "2.0" and "2" are not equal when compared.
	''' </summary>
	Public SkinVersion As String = "2.0" 'スキンバージョン
	Public ToolTipEnabled As Boolean '開始時のもの

	''' <summary>
	''' A VB array bound of 6 gives seven slots, indexes 0 to 6.
	''' </summary>
	Private strWeekList(6) As String				'曜日定義一覧
	Private TemporaryReadLock As Boolean = True	  '読み取り排他制御

	'Undoスタック
	Private LayerChangeStack As New ArrayList() 'レイヤースタック(追加9/20)
	Private LayerListOpen As Boolean = False		'レイヤーリストを開いているか

	''' <summary>
	''' InitializeComponent must run first. Every WithEvents control field stays Nothing until it
	''' has been called.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Runs from Dispose() with disposing True, and from the finalizer with it False. Managed
	''' objects are released only in the first case, and the base class always gets the call.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' The check covers a form whose components container was never assigned, so Dispose cannot
		' fail on Nothing.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

End Class
End Namespace
