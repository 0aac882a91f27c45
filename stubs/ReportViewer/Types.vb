' Stand-in for the small types of Microsoft.Reporting.WinForms (Microsoft ReportViewer):
' ReportDataSource, ReportDataSourceCollection, ReportParameter, ReportParameterInfo(Collection),
' ZoomMode, DisplayMode and RenderingCompleteEventArgs, holding only what the Valreren code uses.
Imports System.Collections.ObjectModel

Namespace Microsoft.Reporting.WinForms

    Public Enum ZoomMode
        FullPage = 0
        PageWidth = 1
        Percent = 2
    End Enum

    Public Enum DisplayMode
        Normal = 0
        PrintLayout = 1
    End Enum

    ' A named set of rows: a DataTable, a DataView, a BindingSource or any list.
    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object

        Public Sub New()
        End Sub

        Public Sub New(name As String, value As Object)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    ' A report parameter and its (single) value.
    Public Class ReportParameter
        Public ReadOnly Property Name As String
        Friend ReadOnly Property Value As String

        Public Sub New(name As String, value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    ' A parameter the report declares and the values it was given (LocalReport.GetParameters).
    Public Class ReportParameterInfo
        Public ReadOnly Property Name As String
        Public ReadOnly Property Values As IList(Of String)

        Friend Sub New(name As String, values As IList(Of String))
            Me.Name = name
            Me.Values = values
        End Sub
    End Class

    Public Class ReportParameterInfoCollection
        Inherits ReadOnlyCollection(Of ReportParameterInfo)

        Friend Sub New(liste As IList(Of ReportParameterInfo))
            MyBase.New(liste)
        End Sub

        Default Public Overloads ReadOnly Property Item(name As String) As ReportParameterInfo
            Get
                Return Items.FirstOrDefault(Function(p) p.Name = name)
            End Get
        End Property
    End Class

    Public Class RenderingCompleteEventArgs
        Inherits EventArgs
    End Class

End Namespace
