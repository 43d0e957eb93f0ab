''' <summary>
''' Abstract type descriptor that always reports itself as the owner of every described property.
''' </summary>
Public MustInherit Class ClassBasePropertiesObject
	Inherits CustomTypeDescriptor
	Public Overrides Function GetPropertyOwner(pd As PropertyDescriptor) As Object
		Return Me
	End Function
End Class
