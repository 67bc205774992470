' Items fill themselves from a data reader row; the callback receives the loader's finished list.
Imports System.Reflection, Microsoft.VisualBasic


Public Interface IAsyncLoader
    Sub Init(dr As Common.DbDataReader)
End Interface

Public Delegate Sub ResultCallback(Of T As {IAsyncLoader, New})(sender As AsyncLoader(Of T), Data As List(Of T))
