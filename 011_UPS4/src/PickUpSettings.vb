' Holds the pickup settings as a configuration section with three persisted attributes: a day
' offset, a start time and an end time. Each setter writes through the base section's value store
' and raises PropertyChanged only when the value really differs, so two-way bindings can push
' edits in without echoing them back. FillOnCallAir turns the stored values into the required date
' and time fields of a pickup request container.
Imports System.Configuration

Public Class PickUpSettings
    Inherits ConfigurationSection
    Implements System.ComponentModel.INotifyPropertyChanged
    ''' <summary>
    ''' The configuration system needs a parameterless constructor to create the section when it
    ''' reads it from a file.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(ByVal PicUpOffset As Integer, PicUpStart As Date, PicUpEnd As Date)
        MyClass.PicUpOffset = PicUpOffset
        MyClass.PicUpStart = PicUpStart
        MyClass.PicUpEnd = PicUpEnd
    End Sub
    <ConfigurationProperty("picUpOffset")> Public Property PicUpOffset As Integer
        Get
            Return CInt(MyBase.Item("picUpOffset"))
        End Get
        Set(value As Integer)
            If CInt(MyBase.Item("picUpOffset")) <> value Then
                MyBase.Item("picUpOffset") = value
                Me.OnPropertyChanged("PicUpOffset")
            End If
        End Set
    End Property
    <ConfigurationProperty("picUpStart")> Public Property PicUpStart As Date
        Get
            Return CDate(MyBase.Item("picUpStart"))
        End Get
        Set(value As Date)
            If CDate(MyBase.Item("picUpStart")) <> value Then
                MyBase.Item("picUpStart") = value
                Me.OnPropertyChanged("PicUpStart")
            End If
        End Set
    End Property
    <ConfigurationProperty("picUpEnd")> Public Property PicUpEnd As Date
        Get
            Return CDate(MyBase.Item("picUpEnd"))
        End Get
        Set(value As Date)
            If CDate(MyBase.Item("picUpEnd")) <> value Then
                MyBase.Item("picUpEnd") = value
                Me.OnPropertyChanged("PicUpEnd")
            End If
        End Set
    End Property
    Public Sub FillOnCallAir(Destination As UPSShippingTool._POnCallAirContainer)
        With Destination
            ' The date is today's date shifted by the offset, so 0 gives today and 1 gives
            ' tomorrow. The times use the current culture's short time pattern ("t"), so only the
            ' hour and minute of the stored values are passed on.
            Destination.PickUpDate_Required = Date.Today.AddDays(Me.PicUpOffset)
            .EarliestTimeReady_Required = Me.PicUpStart.ToString("t")
            .LatestTimeReady_Required = Me.PicUpEnd.ToString("t")
        End With
    End Sub
    Public Event PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs) Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Protected Sub OnPropertyChanged(PropertyName As String)
        RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(PropertyName))
    End Sub
End Class
