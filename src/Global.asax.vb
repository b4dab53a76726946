Imports System.Web
Imports System.Web.SessionState

''' <summary>
''' Every event handler in this class is empty, so the application does no setup for requests,
''' sessions or errors.
''' </summary>
Public Class [Global]
	Inherits System.Web.HttpApplication

#Region " コンポーネント デザイナで生成されたコード "

	''' <summary>
	''' The designer-generated constructor creates components through InitializeComponent.
	''' </summary>
	Public Sub New()
		MyBase.New()

		'この呼び出しは Web コンポーネント デザイナで必要です。
		InitializeComponent()

		'InitializeComponent() 呼び出しの後で初期化処理を追加します。

	End Sub

	'Web コンポーネント デザイナで必要です。
	Private components As System.ComponentModel.IContainer

	'メモ: 次のプロシージャは Web コンポーネント デザイナで必要です。
	'Web コンポーネント デザイナを使用して変更します。
	'コード エディタを使って変更しないでください。
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		components = New System.ComponentModel.Container()
	End Sub

#End Region

	Sub Application_Start(ByVal sender As Object, ByVal e As EventArgs)
		' アプリケーションが開始されたときに発生します
	End Sub
	Sub Session_Start(ByVal sender As Object, ByVal e As EventArgs)
		' セッションが開始されたときに発生します
	End Sub
	Sub Application_BeginRequest(ByVal sender As Object, ByVal e As EventArgs)
		' 要求が開始されるたびに発生します
	End Sub
	Sub Application_AuthenticateRequest(ByVal sender As Object, ByVal e As EventArgs)
		' セキュリティが使用されるたびに発生します
	End Sub
	Sub Application_Error(ByVal sender As Object, ByVal e As EventArgs)
		' エラーが発生したときに発生します
	End Sub
	Sub Session_End(ByVal sender As Object, ByVal e As EventArgs)
		' セッションが終了するたびに発生します
	End Sub
	Sub Application_End(ByVal sender As Object, ByVal e As EventArgs)
		' アプリケーションが終了するときに発生します
	End Sub

End Class
