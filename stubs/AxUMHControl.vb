' Stand-in for the USB dongle control AxUMHCONTROLLib.AxUMHControl, the product's licence key, an
' ActiveX control that cannot be hosted off Windows. No dongle is ever attached here: OperateDog
' fails and memdata stays empty, so every licence check refuses.
Imports System.ComponentModel

Namespace Global.AxUMHCONTROLLib

    Public Class AxUMHControl
        Inherits Control
        Implements ISupportInitialize

        Public Property OcxState As AxHost.State

        ''' <summary>Reads the dongle: always fails, as no dongle is attached.</summary>
        Public Function OperateDog() As Integer
            Return -1
        End Function

        ''' <summary>The data read from the dongle's memory: none.</summary>
        Public ReadOnly Property memdata As String
            Get
                Return ""
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace
