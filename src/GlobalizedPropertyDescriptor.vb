''' <summary>
''' Wraps another property descriptor: the base constructor copies its name and attributes, and the
''' constructor caches its component and property types in read-only auto-properties. Get, set,
''' reset, can-reset and should-serialize calls all pass straight to the wrapped descriptor, so
''' values behave exactly as before. IsReadOnly is abstract in PropertyDescriptor and is not
''' overridden here, so each concrete subclass must supply it.
''' </summary>
Public MustInherit Class GlobalizedPropertyDescriptor
	Inherits PropertyDescriptor
	Protected basePropertyDescriptor As PropertyDescriptor
	Public Sub New(basePropertyDescriptor As PropertyDescriptor)
		MyBase.New(basePropertyDescriptor)
		Me.basePropertyDescriptor = basePropertyDescriptor
		ComponentType = basePropertyDescriptor.ComponentType
		PropertyType = basePropertyDescriptor.PropertyType
	End Sub
	Public Overrides ReadOnly Property ComponentType As Type
	Public Overrides ReadOnly Property PropertyType As Type
	Public Overrides Function CanResetValue(component As Object) As Boolean
		Return basePropertyDescriptor.CanResetValue(component)
	End Function
	Public Overrides Function GetValue(component As Object) As Object
		Return basePropertyDescriptor.GetValue(component)
	End Function
	Public Overrides Sub ResetValue(component As Object)
		basePropertyDescriptor.ResetValue(component)
	End Sub
	Public Overrides Sub SetValue(component As Object, value As Object)
		basePropertyDescriptor.SetValue(component, value)
	End Sub
	Public Overrides Function ShouldSerializeValue(component As Object) As Boolean
		Return basePropertyDescriptor.ShouldSerializeValue(component)
	End Function
End Class
