Imports System.ComponentModel

''' <summary>
''' The upgrade's control array for the masked edit boxes (CHILDNAME). Elements are placed by
''' SetIndex; their Enter, Leave, KeyPressEvent and EllipseClicked events are raised again here
''' with the element as sender, so one handler serves the whole array.
''' </summary>
Public Class AxSftMaskArray
	Inherits Microsoft.VisualBasic.Compatibility.VB6.BaseControlArray(Of AxSftMaskLib70.AxSftMask)

	Public Event Enter As EventHandler
	Public Event Leave As EventHandler
	Public Event KeyPressEvent As AxSftMaskLib70._ISftMaskEvents_KeyPressEventHandler

	Private m_EllipseHandlers As EventHandler

	''' <summary>
	''' While this event has a handler, every element's EllipseClicked is hooked, which shows the
	''' ellipsis button on the elements.
	''' </summary>
	Public Custom Event EllipseClicked As EventHandler
		AddHandler(ByVal value As EventHandler)
			Dim first As Boolean = m_EllipseHandlers Is Nothing
			m_EllipseHandlers = CType([Delegate].Combine(m_EllipseHandlers, value), EventHandler)
			If first AndAlso m_EllipseHandlers IsNot Nothing Then
				For Each o As AxSftMaskLib70.AxSftMask In Elements
					AddHandler o.EllipseClicked, AddressOf ElementEllipseClicked
				Next
			End If
		End AddHandler
		RemoveHandler(ByVal value As EventHandler)
			m_EllipseHandlers = CType([Delegate].Remove(m_EllipseHandlers, value), EventHandler)
			If m_EllipseHandlers Is Nothing Then
				For Each o As AxSftMaskLib70.AxSftMask In Elements
					RemoveHandler o.EllipseClicked, AddressOf ElementEllipseClicked
				Next
			End If
		End RemoveHandler
		RaiseEvent(ByVal sender As Object, ByVal e As EventArgs)
			If m_EllipseHandlers IsNot Nothing Then m_EllipseHandlers.Invoke(sender, e)
		End RaiseEvent
	End Event

	Public Sub New()
	End Sub

	Public Sub New(ByVal Container As IContainer)
		MyBase.New(Container)
	End Sub

	Protected Overrides Sub HookEvents(ByVal o As AxSftMaskLib70.AxSftMask)
		AddHandler o.Enter, AddressOf ElementEnter
		AddHandler o.Leave, AddressOf ElementLeave
		AddHandler o.KeyPressEvent, AddressOf ElementKeyPressEvent
		If m_EllipseHandlers IsNot Nothing Then AddHandler o.EllipseClicked, AddressOf ElementEllipseClicked
	End Sub

	Protected Overrides Sub UnhookEvents(ByVal o As AxSftMaskLib70.AxSftMask)
		RemoveHandler o.Enter, AddressOf ElementEnter
		RemoveHandler o.Leave, AddressOf ElementLeave
		RemoveHandler o.KeyPressEvent, AddressOf ElementKeyPressEvent
		If m_EllipseHandlers IsNot Nothing Then RemoveHandler o.EllipseClicked, AddressOf ElementEllipseClicked
	End Sub

	Private Sub ElementEnter(ByVal sender As Object, ByVal e As EventArgs)
		RaiseEvent Enter(sender, e)
	End Sub

	Private Sub ElementLeave(ByVal sender As Object, ByVal e As EventArgs)
		RaiseEvent Leave(sender, e)
	End Sub

	Private Sub ElementKeyPressEvent(ByVal sender As Object, ByVal e As AxSftMaskLib70._ISftMaskEvents_KeyPressEvent)
		RaiseEvent KeyPressEvent(sender, e)
	End Sub

	Private Sub ElementEllipseClicked(ByVal sender As Object, ByVal e As EventArgs)
		RaiseEvent EllipseClicked(sender, e)
	End Sub
End Class
