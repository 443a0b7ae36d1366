' Holds the permanent scanner image area settings: three string options and a nested AutoErase
' group. Copy and Equals both work over these same four fields.
Option Explicit On 
Option Strict On

Imports System.Xml.Serialization

Namespace AdminSetting.Permanent

	''' <summary>
	''' スキャナー画像領域の設定を表すクラス
	''' </summary>
	''' <remarks></remarks>
	Public Class CScannerImageArea

		''' <summary>
		''' Auto Outer Erase
		''' </summary>
		Private myAutoOuterErase As String = ""
		Public Property AutoOuterErase() As String
			Get
				Return Me.myAutoOuterErase
			End Get
			Set(ByVal Value As String)
				Me.myAutoOuterErase = Value
			End Set
		End Property
		''' <summary>
		''' Auto Erase
		''' </summary>
		Private myAutoErase As Parameter.CAutoErase = New Parameter.CAutoErase
		Public Property AutoErase() As Parameter.CAutoErase
			Get
				Return Me.myAutoErase
			End Get
			Set(ByVal Value As Parameter.CAutoErase)
				Me.myAutoErase = Value
			End Set
		End Property
		''' <summary>
		''' Repeat Adjust
		''' </summary>
		Private myRepeatAdjust As String = ""
		Public Property RepeatAdjust() As String
			Get
				Return Me.myRepeatAdjust
			End Get
			Set(ByVal Value As String)
				Me.myRepeatAdjust = Value
			End Set
		End Property
		''' <summary>
		''' Erase Setting (Adf) 
		''' </summary>
		Private myAdfOuterErase As String = ""
		Public Property AdfOuterErase() As String
			Get
				Return Me.myAdfOuterErase
			End Get
			Set(ByVal Value As String)
				Me.myAdfOuterErase = Value
			End Set
		End Property

		''' <summary>
		''' Builds a deep copy: the AutoErase group is duplicated through its own Copy, while the
		''' strings are shared, which suffices because strings are immutable.
		''' </summary>
		Public Function Copy() As CScannerImageArea
			Dim obj As New CScannerImageArea
			With obj
				.AutoOuterErase = Me.AutoOuterErase
				.AutoErase = Me.AutoErase.Copy
				.RepeatAdjust = Me.RepeatAdjust
				.AdfOuterErase = Me.AdfOuterErase
			End With
			Return obj
		End Function

		''' <summary>
		''' Returns False at the first field that differs. The string fields start as empty strings
		''' rather than Nothing, so a freshly created instance can be compared, but objInfo itself
		''' must not be Nothing.
		''' </summary>
		Public Function Equals(ByVal objInfo As CScannerImageArea) As Boolean
			With objInfo
				If Not Me.AutoOuterErase.Equals(.AutoOuterErase) Then Return False
				If Not Me.AutoErase.Equals(.AutoErase) Then Return False
				If Not Me.RepeatAdjust.Equals(.RepeatAdjust) Then Return False
				If Not Me.AdfOuterErase.Equals(.AdfOuterErase) Then Return False
			End With
			Return True
		End Function

	End Class
End Namespace
