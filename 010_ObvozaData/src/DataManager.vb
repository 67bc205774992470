'Responsibilities:
'	Manage connections to multiple data objects
'Scope:
'	General
Public Class DataManager
	Implements IDisposable
#Region "Conection Fields"
	Private disposedValue As Boolean = False
	Private cn As DataProvider = Nothing
	Private cnOpened As Boolean = False
	Private transStarted As Boolean = False
#End Region
	Private Sub New()
		disposedValue = False
		cn = Nothing
		cnOpened = False
		transStarted = False
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub New(ByVal connection As DataProvider)
		Me.New()
		If (IsNothing(connection)) Then
			Throw New ArgumentNullException("connection")
		End If
		cn = connection
		' Open runs before cnOpened is set, so a failed Open leaves the flag False and Dispose
		' never calls Close.
		cn.Open()
		cnOpened = True
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub BeginTrans(ByVal il As IsolationLevel)
		Me.cn.BeginTransaction(il)
		' The flag is set only after BeginTransaction returns, so a failed begin is not rolled
		' back on disposal.
		Me.transStarted = True
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub CommitTrans()
		Me.cn.CommitTransaction()
		Me.transStarted = False
	End Sub
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub RollbackTrans()
		Me.cn.RollbackTransaction()
		Me.transStarted = False
	End Sub
	'IDisposable
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		If (Not Me.disposedValue) Then
			If (Me.cnOpened = True) Then
				If (Me.transStarted) Then
					' A transaction neither committed nor rolled back is rolled back here, before
					' the connection closes.
					Me.RollbackTrans()
				End If
				Me.cn.Close()
			End If
		End If
		' Set even when nothing was open, so a second Dispose does nothing.
		Me.disposedValue = True
	End Sub
#Region " IDisposable Support "
	' This code added by Visual Basic to correctly implement the disposable pattern.
	<System.Diagnostics.DebuggerStepThrough()> _
	Public Sub Dispose() Implements IDisposable.Dispose
		' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
#End Region
End Class
