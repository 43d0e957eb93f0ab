''' <summary>
''' CLMObject subtype that carries two public integer fields and adds no behaviour.
''' </summary>
Public Class OBJMsg
	Inherits CLMObject
	Public m_Target, m_AnimationType As Integer
End Class
