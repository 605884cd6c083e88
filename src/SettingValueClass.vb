''' <summary>
''' One PMBus register's range and values, as the PMBus tables of ProjectDataClass hold them.
''' </summary>
Public Class SettingValueClass
    Public Property Max As Integer
    Public Property Min As Integer
    Public Property DefaultValue As Integer
    Public Property SpecValue As Integer
End Class
