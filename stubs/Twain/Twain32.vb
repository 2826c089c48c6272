' Stand-in for Saraff.Twain (the Twain32 TWAIN scanner component), which is not on NuGet; there is no
' TWAIN source manager nor scanner here. It answers as a computer with no scanner: choosing a source
' says that none is installed and selects nothing, and an acquisition ends in AcquireError.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Saraff.Twain

    Public Enum TwCountry
        ITALY = 39
    End Enum

    Public Enum TwLanguage
        ITALIAN_SWISS
    End Enum

    Public Class Twain32
        Inherits Component

        Private Const NessunoScanner As String = "Nessuna sorgente TWAIN (scanner) installata su questo computer."

        Public Sub New(container As IContainer)
            container?.Add(Me)
        End Sub

        Public Property AppProductName As String
        Public Property Country As TwCountry
        Public Property Language As TwLanguage
        ''' <summary>Owner window of the source chooser.</summary>
        Public Property Parent As IWin32Window

        Public Event AcquireCompleted As EventHandler
        Public Event AcquireError As EventHandler(Of AcquireErrorEventArgs)

        ''' <summary>The source chooser: with no source installed it says so and returns False.</summary>
        Public Function SelectSource() As Boolean
            MessageBox.Show(Parent, NessunoScanner, "Seleziona sorgente", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End Function

        ''' <summary>No source is open, so the acquisition fails through AcquireError.</summary>
        Public Sub Acquire()
            RaiseEvent AcquireError(Me, New AcquireErrorEventArgs(New InvalidOperationException(NessunoScanner)))
        End Sub

        ''' <summary>Nothing was acquired, so there is no image at any index.</summary>
        Public Function GetImage(index As Integer) As Image
            Throw New ArgumentOutOfRangeException(NameOf(index), "Nessuna immagine acquisita.")
        End Function

        ''' <summary>No source is open: there are no capabilities to reset.</summary>
        Public Sub ResetAllCap()
        End Sub

        Public NotInheritable Class AcquireErrorEventArgs
            Inherits EventArgs

            Public Sub New(ex As Exception)
                Exception = ex
            End Sub

            Public ReadOnly Property Exception As Exception
        End Class
    End Class

End Namespace
