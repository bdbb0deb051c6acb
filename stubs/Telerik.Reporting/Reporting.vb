' A plain stand-in for the Telerik Reporting engine, which no registry here serves: only the types
' and members that ScrapReport and the example use, as plain properties that keep what is set.
' It renders nothing and evaluates no expression; a report host does that.
Imports System.Collections.Generic
Imports Telerik.Reporting.Drawing

Namespace Telerik.Reporting
    Public Class ReportItemBase
        Public Property Name As String
        Public ReadOnly Property Style As New Style()
    End Class

    Public Class SectionBase
        Inherits ReportItemBase
        Public Property Height As Unit
        Public ReadOnly Property Items As New List(Of ReportItemBase)
    End Class

    Public Class PageHeaderSection
        Inherits SectionBase
    End Class

    Public Class DetailSection
        Inherits SectionBase
    End Class

    Public Class PageFooterSection
        Inherits SectionBase
    End Class

    Public Class TextBox
        Inherits ReportItemBase
        Public Property Location As PointU
        Public Property Size As SizeU
        Public Property Value As String
        Public Property Format As String
    End Class

    Public Class MarginsU
        Public Property Top As Unit
        Public Property Bottom As Unit
        Public Property Left As Unit
        Public Property Right As Unit
    End Class

    Public Class PageSettings
        Public Property Landscape As Boolean
        Public ReadOnly Property Margins As New MarginsU()
        Public Property PaperKind As System.Drawing.Printing.PaperKind
    End Class

    Public Class Report
        Inherits ReportItemBase
        Implements System.ComponentModel.ISupportInitialize

        Public ReadOnly Property Items As New List(Of ReportItemBase)
        Public Property DataSource As Object
        Public ReadOnly Property PageSettings As New PageSettings()

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace

Namespace Telerik.Reporting.Drawing
    ''' <summary>
    ''' Only two unit kinds are declared in this stub, whereas Telerik's UnitType also has others
    ''' such as Pixel, Mm and Cm.
    ''' </summary>
    Public Enum UnitType
        Inch
        Point
    End Enum

    ''' <summary>
    ''' This stub lacks Left, unlike Telerik's HorizontalAlign, which also has Left and Justify; so
    ''' a new Style's TextAlign here defaults to Center.
    ''' </summary>
    Public Enum HorizontalAlign
        Center
        Right
    End Enum

    Public Structure Unit
        Public Sub New(value As Double, type As UnitType)
            Me.Value = value
            Me.Type = type
        End Sub

        Public ReadOnly Property Value As Double
        Public ReadOnly Property Type As UnitType
    End Structure

    Public Structure PointU
        Public Sub New(x As Unit, y As Unit)
            Me.X = x
            Me.Y = y
        End Sub

        Public ReadOnly Property X As Unit
        Public ReadOnly Property Y As Unit
    End Structure

    Public Structure SizeU
        Public Sub New(width As Unit, height As Unit)
            Me.Width = width
            Me.Height = height
        End Sub

        Public ReadOnly Property Width As Unit
        Public ReadOnly Property Height As Unit
    End Structure

    Public Class Font
        Public Property Size As Unit
        Public Property Style As System.Drawing.FontStyle
    End Class

    Public Class Style
        Public Property Color As System.Drawing.Color
        Public Property BackgroundColor As System.Drawing.Color
        Public ReadOnly Property Font As New Font()
        Public Property TextAlign As HorizontalAlign
    End Class
End Namespace
