' Stand-in for the host program's kernel object, which is not available here.
Public Class CLMObject
	Public Sub GetKernel(ByRef kernel As Object)
	End Sub
End Class
