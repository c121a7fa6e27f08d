' Stand-in for Microsoft.VisualBasic.Compatibility (the VB6 compatibility library), which Mono does not
' have: only the members that the program calls, each doing the real work.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    Public Enum FormShowConstants
        Modeless = 0
        Modal = 1
    End Enum

    <Global.Microsoft.VisualBasic.CompilerServices.StandardModule()>
    Public NotInheritable Class Support

        Private Shared ReadOnly Property TwipsPerPixel(ByVal horizontal As Boolean) As Single
            Get
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    Return 1440.0F / If(horizontal, g.DpiX, g.DpiY)
                End Using
            End Get
        End Property

        Public Shared Function TwipsPerPixelX() As Single
            Return TwipsPerPixel(True)
        End Function

        Public Shared Function TwipsPerPixelY() As Single
            Return TwipsPerPixel(False)
        End Function

        Public Shared Function TwipsToPixelsX(ByVal x As Double) As Double
            Return x / TwipsPerPixelX()
        End Function

        Public Shared Function PixelsToTwipsX(ByVal x As Double) As Double
            Return x * TwipsPerPixelX()
        End Function

        ''' <summary>VB6's Format: a numeric string is formatted as the number it holds.</summary>
        Public Shared Function Format(ByVal expression As Object, Optional ByVal style As String = "") As String
            If TypeOf expression Is String AndAlso Information.IsNumeric(expression) Then
                expression = CDbl(expression)
            End If
            Return Strings.Format(expression, style)
        End Function

        Public Shared Function FontChangeName(ByVal font As Font, ByVal name As String) As Font
            Return New Font(name, font.Size, font.Style, font.Unit)
        End Function

        Public Shared Function FontChangeSize(ByVal font As Font, ByVal size As Single) As Font
            Return New Font(font.FontFamily, size, font.Style, font.Unit)
        End Function

        Public Shared Function FontChangeBold(ByVal font As Font, ByVal bold As Boolean) As Font
            Return New Font(font, If(bold, font.Style Or FontStyle.Bold, font.Style And Not FontStyle.Bold))
        End Function

        Public Shared Function FontChangeItalic(ByVal font As Font, ByVal italic As Boolean) As Font
            Return New Font(font, If(italic, font.Style Or FontStyle.Italic, font.Style And Not FontStyle.Italic))
        End Function

        Public Shared Sub ShowForm(ByVal form As Form, Optional ByVal modal As Integer = 0, Optional ByVal owner As Form = Nothing)
            If modal = FormShowConstants.Modal Then
                form.ShowDialog(owner)
            Else
                form.Show(owner)
            End If
        End Sub
    End Class

    Public Class FixedLengthString
        Private ReadOnly _length As Integer
        Private _value As String

        Public Sub New(ByVal length As Integer)
            _length = length
            Value = ""
        End Sub

        Public Property Value() As String
            Get
                Return _value
            End Get
            Set(ByVal v As String)
                _value = (If(v, "") & Space(_length)).Substring(0, _length)
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return _value
        End Function
    End Class

    ''' <summary>A VB6 control array of radio buttons: one CheckedChanged for every member, by index.</summary>
    Public Class RadioButtonArray
        Inherits Component
        Implements ISupportInitialize

        Private ReadOnly _buttons As New Dictionary(Of Short, RadioButton)

        Public Event CheckedChanged As EventHandler

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal button As RadioButton, ByVal index As Short)
            _buttons(index) = button
            AddHandler button.CheckedChanged, Sub(sender, e) RaiseEvent CheckedChanged(sender, e)
        End Sub

        Public Function GetIndex(ByVal button As RadioButton) As Short
            For Each pair In _buttons
                If pair.Value Is button Then Return pair.Key
            Next
            Return -1
        End Function

        Default Public ReadOnly Property Item(ByVal index As Short) As RadioButton
            Get
                Return _buttons(index)
            End Get
        End Property

        ''' <summary>
        ''' BeginInit and EndInit do nothing in this stub, unlike the library's control arrays,
        ''' which connect their members' events in EndInit. Here SetIndex adds the CheckedChanged
        ''' forwarding for each button at once, so events are raised even before EndInit runs.
        ''' </summary>
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
