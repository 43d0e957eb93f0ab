Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports System.ComponentModel
Imports LMMsg.OBJMsg
Imports LMWebCreatorKernelRes11
Imports LMHypKernelWrp11
Imports LMUtilRes11
Imports LMKernFileIOWrp11
Imports LMUtilsWrp11
Imports LMKernUseCase11

Partial Public Class MessagePropertyClass
    Inherits ClassBasePropertiesObject
	''' <summary>
	''' The wrapped message; Target and AnimationType read and write its fields directly, so grid
	''' edits change the message itself.
	''' </summary>
	Private m_message As OBJMsg
	Public Sub New(message As OBJMsg)
		m_message = message
	End Sub
	''' <summary>
	''' Changing Target also changes whether AnimationType and Speed can be edited, because
	''' IsReadOnly reads m_Target.
	''' </summary>
	Public Property Target As Integer
		Get
			Return m_message.m_Target
		End Get
		Set(value As Integer)
			m_message.m_Target = value
		End Set
	End Property
	Public Property AnimationType As Integer
		Get
			Return m_message.m_AnimationType
		End Get
		Set(value As Integer)
			m_message.m_AnimationType = value
		End Set
	End Property
	''' <summary>
	''' Speed is stored on this object, not on the message.
	''' </summary>
	Public Property Speed As Integer
	Public Overrides Function GetProperties(attributes() As Attribute) As PropertyDescriptorCollection
		' Passing True skips this class's own type descriptor, so the lookup does not call back
		' into this override; each resulting descriptor is wrapped with the message so the
		' read-only rules below apply.
		Return New PropertyDescriptorCollection((From pd As PropertyDescriptor In TypeDescriptor.GetProperties(Me, attributes, True) Select New ObjectPropertyDescriptor(pd, m_message)).ToArray())
	End Function
Public Class ObjectPropertyDescriptor
    Inherits GlobalizedPropertyDescriptor
	Private m_object As CLMObject, m_kernel As Object, m_message As OBJMsg

	Public Sub New(ByRef basePropertyDescriptor As PropertyDescriptor, ByVal _object As CLMObject)
		MyBase.New(basePropertyDescriptor)
		Me.m_object = _object
		' The same object is kept as a message so IsReadOnly can read its fields.
		m_message = _object
        m_object.GetKernel(m_kernel)
    End Sub
	
	''' <summary>
	''' Only AnimationType and Speed depend on the message's settings; the property grid re-reads
	''' this to decide whether the field can be edited.
	''' </summary>
	Public Overrides ReadOnly Property IsReadOnly As Boolean
		Get
			With m_message
				Select Case basePropertyDescriptor.Name
				Case "AnimationType"
					' For example, Target 2 locks AnimationType.
					If (.m_Target = 2) Then Return True
					Return False
				Case "Speed"
					' Either condition alone locks Speed.
					If (.m_Target = 2 Or .m_AnimationType = 0) Then Return True
					Return False
				Case Else
					' Other properties keep the wrapped descriptor's read-only state.
					Return basePropertyDescriptor.IsReadOnly
				End Select
			End With
		End Get
	End Property

End Class

End Class
