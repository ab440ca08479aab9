Option Strict Off
Option Explicit On

''' <summary>
''' Base window of ConfigureSaleChannelDestination: a plain form. Nothing in the program opens it.
''' </summary>
Public Class FUsageAssignment
    Inherits System.Windows.Forms.Form

End Class
