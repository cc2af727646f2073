' A drop-down-only combo box that lists enum values. Setting EnumType fills Items with PrivData
' wrappers whose text comes from the enum's TypeConverter. mMap links each value back to its
' wrapper. The shadowed SelectedItem converts in both directions, so callers get and set values
' rather than wrappers.
Imports System.ComponentModel
Public Class EnumComboBox : Inherits Windows.Forms.ComboBox

	Private mType As Type
	Private mMap As New Dictionary(Of Object, PrivData)

	Public Sub New()
		MyBase.New()
		Me.DropDownStyle = ComboBoxStyle.DropDownList
	End Sub
	<Description("The type of the Enum.  Setting this automatically populates the Items list with all enum values.")> _
	Public Property EnumType() As Type
		Get
			Return mType
		End Get
		Set(ByVal type As Type)
			mType = type
			SetType(type)
		End Set
	End Property

	Public Shadows Property SelectedItem() As Object
		Get
			If MyBase.SelectedItem Is Nothing Then
				Return Nothing
			ElseIf MyBase.SelectedItem.GetType Is GetType(PrivData) Then
				Return DirectCast(MyBase.SelectedItem, PrivData).value
			Else
				Return MyBase.SelectedItem
			End If
		End Get
		Set(ByVal value As Object)
			' Lookup uses Equals on the boxed value, so an Integer with the same number as an enum
			' member does not match and goes to the base setter unchanged.
			If value IsNot Nothing AndAlso mMap.ContainsKey(value) Then
				MyBase.SelectedItem = mMap(value)
			Else
				MyBase.SelectedItem = value
			End If
		End Set
	End Property

	Private Sub SetType(ByVal type As Type)
		Dim converter As TypeConverter
		Dim obj As Object

		mMap.Clear()
		Items.Clear()
		If type Is Nothing Then Return

		converter = TypeDescriptor.GetConverter(type)

		' Enum.GetValues throws for a non-enum type after the lists above are already cleared;
		' clearing also discards values added by AddValue.
		For Each obj In System.Enum.GetValues(type)
			Dim pdta As New PrivData(obj, converter.ConvertToString(obj))
			mMap(obj) = pdta
			Items.Add(pdta)
		Next
	End Sub

	''' <summary>
	''' Adding a value that is already present replaces its map entry but leaves the earlier item in
	''' Items, so both entries show in the list.
	''' </summary>
	Public Sub AddValue(ByVal value As Object)
		Dim converter As TypeConverter = TypeDescriptor.GetConverter(value.GetType)
		Dim pdta As New PrivData(value, converter.ConvertToString(value))
		mMap.Item(value) = pdta
		Items.Add(pdta)
	End Sub


	Private Class PrivData
		Friend value As Object
		Friend name As String

		Friend Sub New(ByVal value As Object, ByVal name As String)
			Me.value = value
			Me.name = name
		End Sub

		Public Overrides Function ToString() As String
			Return name
		End Function
	End Class
End Class
