Option Strict Off
Option Explicit On

Partial Public Class FrmMain
	Inherits System.Windows.Forms.Form
#Region "Windows フォーム デザイナ生成コード "
	
	Public Sub New()
		' MyBase.New must run first. Setup that reads these fields must run after
		' InitializeComponent.
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。

		InitializeComponent()

	End Sub
	
	'フォームがコンポーネントをクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Contained components are released only on an explicit Dispose, not when called from the
		' finalizer.
		If Disposing Then
			' components stays Nothing when no component needed a container, so the check is
			' required.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base call runs on both paths so the form's handle and child controls are always
		' released.
		MyBase.Dispose(Disposing)
	End Sub
	
	'Windows フォーム デザイナで必要です。
#End Region
    ''' <summary>
    ''' The six grid arrays share the upper bound 7, so each holds 8 elements indexed 0 to 7. Every
    ''' entry starts as Nothing until a Label is assigned. Changing one bound alone lets a shared
    ''' index run past the others.
    ''' </summary>
    Dim TxtLabel1(7) As Label '項目名
    Dim TxtLabel2(7) As Label '「｜」
    Dim TxtLabel3(7) As Label '右にある値
    Dim Line1(7) As Label '上の線
    Dim Line2(7) As Label '下の線
    Dim Line3(7) As Label '右の線
    ''' <summary>
    ''' Bound 2 gives 3 elements, 0 to 2, independent of the grid arrays' bound.
    ''' </summary>
    Dim TxtBox(2) As Label '番号の右にある枠
End Class
