' Stand-in for Microsoft.VisualBasic.PowerPacks (Visual Basic Power Packs 10), which is not served
' here: the shapes that the record forms draw (RectangleShape, LineShape in a ShapeContainer) and
' PrintForm, which prints an image of a form. Only the members that the designers set are here.
' A ShapeContainer paints the outlines of its shapes; PrintForm prints the form's image through a
' PrintDocument (or writes it to PrintFileName when PrintAction is PrintToFile).
Imports System.ComponentModel
Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks

    Public MustInherit Class Shape
        Inherits Component

        Public Property Name As String = ""
        ''' <summary>
        ''' Setting Visible here does not repaint the ShapeContainer, so a change shows only at its
        ''' next paint, unlike Power Packs, where the shape hides or shows at once.
        ''' </summary>
        Public Property Visible As Boolean = True
        Public Property BorderColor As Color = SystemColors.WindowText
        Public Property BorderWidth As Integer = 1
        Public Property Parent As ShapeContainer

        Protected Friend MustOverride Sub DrawOn(g As Graphics)

        Protected Sub Redraw()
            If Parent IsNot Nothing Then Parent.Invalidate()
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape

        Private _location As Point
        Private _size As New Size(75, 23)

        Public Property Location As Point
            Get
                Return _location
            End Get
            Set(value As Point)
                _location = value
                Redraw()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _size
            End Get
            Set(value As Size)
                _size = value
                Redraw()
            End Set
        End Property

        Public Property FillColor As Color = Color.Transparent
        ''' <summary>
        ''' BackColor is stored but never painted in this stub; in Power Packs it fills the shape
        ''' when BackStyle is Opaque.
        ''' </summary>
        Public Property BackColor As Color = Color.Transparent

        Protected Friend Overrides Sub DrawOn(g As Graphics)
            Dim r As New Rectangle(_location, _size)
            If FillColor <> Color.Transparent Then
                Using b As New SolidBrush(FillColor)
                    g.FillRectangle(b, r)
                End Using
            End If
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawRectangle(p, r)
            End Using
        End Sub
    End Class

    Public Class LineShape
        Inherits Shape

        Public Property X1 As Integer
        Public Property Y1 As Integer
        Public Property X2 As Integer
        Public Property Y2 As Integer

        Protected Friend Overrides Sub DrawOn(g As Graphics)
            Using p As New Pen(BorderColor, BorderWidth)
                g.DrawLine(p, X1, Y1, X2, Y2)
            End Using
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits System.Collections.ObjectModel.Collection(Of Shape)

        Private ReadOnly owner As ShapeContainer

        Public Sub New(owner As ShapeContainer)
            Me.owner = owner
        End Sub

        Public Sub AddRange(shapes As Shape())
            For Each s In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            MyBase.InsertItem(index, item)
            item.Parent = owner
            owner.Invalidate()
        End Sub
    End Class

    ''' <summary>A transparent control over its parent that draws its shapes.</summary>
    Public Class ShapeContainer
        Inherits Control

        Public ReadOnly Property Shapes As ShapeCollection

        Public Sub New()
            Shapes = New ShapeCollection(Me)
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint, True)
            BackColor = Color.Transparent
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s In Shapes
                If s.Visible Then s.DrawOn(e.Graphics)
            Next
        End Sub
    End Class

    Namespace Printing

        Public Class PrintForm
            Inherits Component

            Public Sub New()
            End Sub

            Public Sub New(container As IContainer)
                If container IsNot Nothing Then container.Add(Me)
            End Sub

            Public Property DocumentName As String = "document"
            Public Property Form As Form
            Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
            Public Property PrinterSettings As PrinterSettings
            Public Property PrintFileName As String

            ''' <summary>Prints an image of the form's client area on one page.</summary>
            Public Sub Print()
                Dim img As New Bitmap(Form.ClientSize.Width, Form.ClientSize.Height)
                Form.DrawToBitmap(img, Form.ClientRectangle)
                If PrintAction = PrintAction.PrintToFile Then
                    img.Save(PrintFileName)
                    Exit Sub
                End If
                Using doc As New PrintDocument
                    doc.DocumentName = DocumentName
                    If PrinterSettings IsNot Nothing Then doc.PrinterSettings = PrinterSettings
                    AddHandler doc.PrintPage, Sub(s, e) e.Graphics.DrawImage(img, e.MarginBounds.Location)
                    doc.Print()
                End Using
            End Sub
        End Class

    End Namespace

End Namespace
