' Stand-in for the Visual Basic 6 compatibility library (Microsoft.VisualBasic.Compatibility.VB6):
' the twips conversions, Format with VB6 format meanings, and LabelArray, as the program calls them.
Imports System.ComponentModel
Imports System.Globalization

Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Module Support
        ' A twip is 1/1440 inch; at 96 pixels an inch a pixel is 15 twips.
        Private Const TwipsPerPixel As Double = 15

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / TwipsPerPixel
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / TwipsPerPixel
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * TwipsPerPixel
        End Function

        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * TwipsPerPixel
        End Function

        ' VB6 date formats: m and mm are the month unless they follow an hour (then minutes), n is
        ' the minute; other values go to Visual Basic's Format.
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            If Not TypeOf Expression Is Date Then Return Strings.Format(Expression, Style)
            Dim net As New Text.StringBuilder
            Dim afterHour As Boolean = False
            Dim i As Integer = 0
            While i < Style.Length
                Dim c As Char = Style(i)
                Dim n As Integer = 1
                While i + n < Style.Length AndAlso Char.ToLower(Style(i + n)) = Char.ToLower(c)
                    n += 1
                End While
                Dim run As String = New String(c, n)
                Select Case Char.ToLower(c)
                    Case "m"c : run = If(afterHour AndAlso n <= 2, New String("m"c, n), New String("M"c, n))
                    Case "n"c : run = New String("m"c, n)
                    Case "h"c : run = New String("H"c, n) : afterHour = True
                    Case "d"c, "y"c, "s"c : run = New String(Char.ToLower(c), n)
                    Case "/"c, ":"c, " "c, "-"c, "."c
                    Case Else : run = "'" & run & "'"
                End Select
                If Char.ToLower(c) <> "h"c AndAlso Char.IsLetter(c) AndAlso Char.ToLower(c) <> "m"c Then afterHour = False
                net.Append(run)
                i += n
            End While
            Return CDate(Expression).ToString(net.ToString(), CultureInfo.InvariantCulture)
        End Function
    End Module

    ' The control array of labels the upgrade wizard made: the designer gives each label its index.
    Public Class LabelArray
        Inherits Component
        Implements ISupportInitialize
        Private ReadOnly labels As New Dictionary(Of Short, Windows.Forms.Label)

        Public Sub New(ByVal Container As IContainer)
            Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As Windows.Forms.Label, ByVal Index As Short)
            labels(Index) = o
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
