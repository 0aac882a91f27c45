' Stand-in for Microsoft.Reporting.WinForms.LocalReport (Microsoft ReportViewer): loads the
' embedded .rdlc named by ReportEmbeddedResource, checks parameters and data sets against it
' and gathers what the viewer draws (title, parameter values, one table per data set).
Imports System.ComponentModel
Imports System.Reflection
Imports System.Windows.Forms
Imports System.Xml

Namespace Microsoft.Reporting.WinForms

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New ReportDataSourceCollection

        Private ReadOnly m_Valeurs As New Dictionary(Of String, String)(StringComparer.Ordinal)
        Private m_NomCharge As String
        Private m_Definition As XmlDocument

        ' Refuses a parameter the report definition does not declare. When the definition
        ' cannot be loaded, the values are kept and RefreshReport reports the missing definition.
        Public Sub SetParameters(parameters As IEnumerable(Of ReportParameter))
            If parameters Is Nothing Then Throw New ArgumentNullException("parameters")
            Dim declares As List(Of String) = Nothing
            Try
                declares = ParametresDeclares()
            Catch ex As Exception
            End Try
            For Each p As ReportParameter In parameters
                If p Is Nothing Then Throw New ArgumentNullException("parameters")
                If declares IsNot Nothing AndAlso Not declares.Contains(p.Name) Then
                    Throw New ArgumentException("Tentative de définir le paramètre de rapport '" & p.Name & "', qui n'est pas défini dans ce rapport.")
                End If
                m_Valeurs(p.Name) = p.Value
            Next
        End Sub

        ' The parameters the definition declares, each with the value set (none when unset).
        Public Function GetParameters() As ReportParameterInfoCollection
            Return New ReportParameterInfoCollection(ParametresDeclares().Select(Function(n) New ReportParameterInfo(n, If(m_Valeurs.ContainsKey(n), {m_Valeurs(n)}, New String() {}))).ToList())
        End Function

        ' The report definition, read once from the assembly that embeds it.
        Private Function Definition() As XmlDocument
            If m_Definition IsNot Nothing AndAlso m_NomCharge = ReportEmbeddedResource Then Return m_Definition
            If String.IsNullOrEmpty(ReportEmbeddedResource) Then
                Throw New InvalidOperationException("La définition du rapport n'a pas été spécifiée.")
            End If
            For Each a As Assembly In AppDomain.CurrentDomain.GetAssemblies()
                If a.IsDynamic OrElse Array.IndexOf(a.GetManifestResourceNames(), ReportEmbeddedResource) < 0 Then Continue For
                Using s = a.GetManifestResourceStream(ReportEmbeddedResource)
                    Dim doc As New XmlDocument
                    doc.Load(s)
                    m_Definition = doc
                    m_NomCharge = ReportEmbeddedResource
                    Return doc
                End Using
            Next
            Throw New InvalidOperationException("La définition du rapport '" & ReportEmbeddedResource & "' n'a pas été spécifiée (ressource incorporée introuvable).")
        End Function

        Private Function Elements(parent As XmlNode, nom As String) As IEnumerable(Of XmlElement)
            Return parent.SelectNodes(".//*[local-name()='" & nom & "']").Cast(Of XmlElement)()
        End Function

        Private Function ParametresDeclares() As List(Of String)
            Return Elements(Definition(), "ReportParameter").Select(Function(x) x.GetAttribute("Name")).ToList()
        End Function

        ' Everything the viewer draws, checked against the definition; throws on the first error.
        Friend Function Contenu() As ContenuRapport
            Dim def = Definition()
            Dim c As New ContenuRapport
            Dim declares = ParametresDeclares()
            For Each nom In declares
                c.Parametres.Add(New KeyValuePair(Of String, String)(nom, If(m_Valeurs.ContainsKey(nom), m_Valeurs(nom), "")))
            Next
            ' The title is taken from a declared parameter named TITRE, then TITRE1, then any name
            ' starting with TITRE in any case, and that parameter is dropped from the listed ones.
            ' Without one, the second-to-last dotted part of the resource name is used, so
            ' "Appli.Ventes.rdlc" gives "Ventes". The real LocalReport has no such rule: what it
            ' shows comes from the layout in the definition.
            Dim titre = declares.FirstOrDefault(Function(n) n = "TITRE")
            If titre Is Nothing Then titre = declares.FirstOrDefault(Function(n) n = "TITRE1")
            If titre Is Nothing Then titre = declares.FirstOrDefault(Function(n) n.StartsWith("TITRE", StringComparison.OrdinalIgnoreCase))
            If titre IsNot Nothing Then
                c.Titre = If(m_Valeurs.ContainsKey(titre), m_Valeurs(titre), "")
                c.Parametres.RemoveAll(Function(kv) kv.Key = titre)
            Else
                Dim parties = ReportEmbeddedResource.Split("."c)
                c.Titre = If(parties.Length >= 2, parties(parties.Length - 2), ReportEmbeddedResource)
            End If

            ' Only the DataSet and Field elements of the definition are read, so every field of
            ' every data set becomes one column, in declaration order, read through its DataField.
            ' The real LocalReport draws instead what the report body lays out: tables, text boxes
            ' and expressions.
            For Each ds In Elements(def, "DataSet")
                Dim nom = ds.GetAttribute("Name")
                Dim source = DataSources.FirstOrDefault(Function(d) d IsNot Nothing AndAlso d.Name = nom)
                If source Is Nothing Then
                    Throw New InvalidOperationException("Aucune instance de source de données n'a été fournie pour la source de données '" & nom & "'.")
                End If
                Dim champs = Elements(ds, "Field").ToList()
                Dim t As New TableRapport
                t.Entetes = champs.Select(Function(f) f.GetAttribute("Name")).ToArray()
                t.Droite = New Boolean(champs.Count - 1) {}
                Dim colonnes = champs.Select(Function(f) If(Elements(f, "DataField").FirstOrDefault()?.InnerText, f.GetAttribute("Name"))).ToArray()
                If source.Value IsNot Nothing Then
                    Dim liste = ListBindingHelper.GetList(source.Value)
                    Dim proprietes = ListBindingHelper.GetListItemProperties(liste)
                    Dim descr = colonnes.Select(Function(n) proprietes.Find(n, True)).ToArray()
                    For Each ligne In CType(liste, IEnumerable)
                        Dim cellules(colonnes.Length - 1) As String
                        For i = 0 To colonnes.Length - 1
                            If descr(i) Is Nothing Then Continue For
                            Dim v = descr(i).GetValue(ligne)
                            cellules(i) = Formater(v)
                            If v IsNot Nothing AndAlso EstNombre(v) Then t.Droite(i) = True
                        Next
                        t.Lignes.Add(cellules)
                    Next
                End If
                c.Tables.Add(t)
            Next
            Return c
        End Function

        Private Shared Function EstNombre(v As Object) As Boolean
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Byte, TypeCode.Int16, TypeCode.Int32, TypeCode.Int64, TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return True
            End Select
            Return False
        End Function

        ''' <summary>
        ''' Dates and numbers get fixed formats here: Single, Double and Decimal values always get
        ''' two decimals and group separators. The real report applies the Format property set on
        ''' each text box in the definition.
        ''' </summary>
        Private Shared Function Formater(v As Object) As String
            If v Is Nothing OrElse TypeOf v Is DBNull Then Return ""
            If TypeOf v Is Date Then
                Dim d = CDate(v)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString(), d.ToString())
            End If
            Select Case Type.GetTypeCode(v.GetType())
                Case TypeCode.Single, TypeCode.Double, TypeCode.Decimal
                    Return CDbl(v).ToString("#,##0.00")
            End Select
            Return v.ToString()
        End Function
    End Class

    ' What a rendering shows.
    Friend Class ContenuRapport
        Public Titre As String
        Public ReadOnly Parametres As New List(Of KeyValuePair(Of String, String))
        Public ReadOnly Tables As New List(Of TableRapport)
    End Class

    Friend Class TableRapport
        Public Entetes As String()
        Public Droite As Boolean()
        Public ReadOnly Lignes As New List(Of String())
    End Class

End Namespace
