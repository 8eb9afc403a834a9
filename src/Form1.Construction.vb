' Builds the form's designer components, then sets gGasEdited to False, and declares public arrays
' used across the partial class.
Imports System.Data.OleDb

Partial Public Class Form1
	Inherits System.Windows.Forms.Form

#Region " Windows フォーム デザイナで生成されたコード "

	Public Sub New()
		MyBase.New()

		'この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		' Set after InitializeComponent, so any value assigned during control setup ends as False.
		gGasEdited = False
	End Sub

	'フォームはコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		' Components are released only when disposing is True, but the base Dispose always runs.
		If disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub

#End Region

	''' <summary>
	''' VB bounds are upper indexes, so each (20) array holds 21 elements, 0 through 20.
	''' </summary>
	Public CarbonDioxideLevels(20) As Double
	''' <summary>
	''' Five elements, indexes 0 through 4.
	''' </summary>
	Public gGasDatas(4) As GasData

	Public save_kaku_1(20) As Double
	Public save_kaku_2(20) As Double

	Public save_tai_1(20) As Double
	Public save_tai_2(20) As Double

	Public save_avg_1(20) As Double
	Public save_avg_2(20) As Double

End Class
