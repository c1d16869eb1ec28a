' Stand-in for Microsoft's ReportViewer control (Microsoft.Reporting.WinForms), which no package
' registry serves here. It is no report renderer and drives no printer: RefreshReport lays the
' report named by ReportEmbeddedResource out as plain text (its text boxes, then one line per
' table row, one row per item of the data source) and shows it in the control; PrintDialog writes
' that text to the file PrintFile instead of a printer. Only the members the program calls.
Namespace Global.Microsoft.Reporting.WinForms

    Public Class ReportViewer
        Inherits TextBox

        ''' <summary>
        ''' Where PrintDialog writes the rendered report: SelleMex_print.txt in the temp folder.
        ''' </summary>
        Public Shared ReadOnly PrintFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "SelleMex_print.txt")

        Public ReadOnly Property LocalReport As New LocalReport
        Public Property DocumentMapWidth As Integer

        Public Event RenderingComplete(ByVal sender As Object, ByVal e As RenderingCompleteEventArgs)

        Public Sub New()
            Multiline = True
            [ReadOnly] = True
            ScrollBars = ScrollBars.Both
            WordWrap = False
        End Sub

        Public Sub RefreshReport()
            Text = LocalReport.Render()
            [Select](0, 0)
            RaiseEvent RenderingComplete(Me, New RenderingCompleteEventArgs)
        End Sub

        Public Function PrintDialog() As DialogResult
            IO.File.WriteAllText(PrintFile, Text)
            Return DialogResult.OK
        End Function
    End Class

    Public Class RenderingCompleteEventArgs
        Inherits EventArgs
    End Class

    Public Class ReportDataSource
        Public Property Name As String
        Public Property Value As Object
    End Class

    Public Class ReportParameter
        Public Property Name As String
        Public Property Value As String
        Public Sub New(ByVal name As String, ByVal value As String)
            Me.Name = name
            Me.Value = value
        End Sub
    End Class

    Public Class LocalReport
        Public Property ReportEmbeddedResource As String
        Public ReadOnly Property DataSources As New List(Of ReportDataSource)
        Private ReadOnly ParameterValues As New Dictionary(Of String, String)

        ''' <summary>
        ''' A name that the report does not declare is an error.
        ''' </summary>
        Public Sub SetParameters(ByVal parameters As IEnumerable(Of ReportParameter))
            Dim declared = Elements(LoadReport(), "ReportParameter").Select(Function(p) p.Attribute("Name").Value).ToList
            For Each p In parameters
                If Not declared.Contains(p.Name) Then
                    Throw New ArgumentException("The report parameter '" & p.Name & "' is not defined in " & ReportEmbeddedResource & ".")
                End If
                ParameterValues(p.Name) = p.Value
            Next
        End Sub

        Friend Function Render() As String
            Dim out As New Text.StringBuilder
            For Each item In Elements(LoadReport(), "Body").First.Elements.First(Function(e) e.Name.LocalName = "ReportItems").Elements
                If item.Name.LocalName = "Textbox" Then
                    out.Append(Evaluate(item, Nothing)).Append(vbCrLf)
                ElseIf item.Name.LocalName = "Tablix" Then
                    Dim dataSetName = Elements(item, "DataSetName").First.Value
                    Dim source = DataSources.FirstOrDefault(Function(d) d.Name = dataSetName)
                    If source Is Nothing Then Throw New InvalidOperationException("No data source is given for the dataset " & dataSetName & ".")
                    RenderRows(Members(Elements(item, "TablixRowHierarchy").First), Elements(item, "TablixRow").ToList, 0,
                               CType(source.Value, IEnumerable).Cast(Of Object).ToList, out)
                End If
            Next
            Return out.ToString
        End Function

        ''' <summary>
        ''' Writes the table rows that the members span, from row first on: a member without a group
        ''' once, a group once per value of its group expression, the details once per item. Returns
        ''' the number of rows the members span.
        ''' </summary>
        Private Function RenderRows(ByVal rowMembers As IEnumerable(Of XElement), ByVal rows As List(Of XElement), ByVal first As Integer,
                                    ByVal items As List(Of Object), ByVal out As Text.StringBuilder) As Integer
            Dim index = first
            For Each member In rowMembers
                Dim group = member.Elements.FirstOrDefault(Function(e) e.Name.LocalName = "Group")
                Dim scopes As IEnumerable(Of List(Of Object)) = {items}
                If group IsNot Nothing AndAlso Elements(group, "GroupExpression").Any Then
                    Dim key = Elements(group, "GroupExpression").First
                    scopes = items.GroupBy(Function(i) Evaluate(key, i)).Select(Function(g) g.ToList).ToList
                ElseIf group IsNot Nothing Then
                    scopes = items.Select(Function(i) New List(Of Object) From {i}).ToList
                End If
                Dim span = 1
                For Each scope In scopes
                    If Members(member).Any Then
                        span = RenderRows(Members(member), rows, index, scope, out)
                    Else
                        out.Append(String.Join(vbTab, Elements(rows(index), "Textbox").Select(Function(t) Evaluate(t, scope.FirstOrDefault)))).Append(vbCrLf)
                    End If
                Next
                index += span
            Next
            Return index - first
        End Function

        Private Shared Function Members(ByVal parent As XElement) As IEnumerable(Of XElement)
            Return parent.Elements.Where(Function(e) e.Name.LocalName = "TablixMembers").Elements
        End Function

        Private Function LoadReport() As XElement
            Using s = GetType(LocalReport).Assembly.GetManifestResourceStream(ReportEmbeddedResource)
                If s Is Nothing Then Throw New IO.FileNotFoundException("The report " & ReportEmbeddedResource & " is not an embedded resource.")
                Return XElement.Load(s)
            End Using
        End Function

        Private Shared Function Elements(ByVal parent As XElement, ByVal name As String) As IEnumerable(Of XElement)
            Return parent.Descendants.Where(Function(e) e.Name.LocalName = name)
        End Function

        ''' <summary>
        ''' The value of a text box or group expression: plain text, =Parameters!name.Value or
        ''' =Fields!name.Value.
        ''' </summary>
        Private Function Evaluate(ByVal element As XElement, ByVal row As Object) As String
            Dim expression = If(element.HasElements, Elements(element, "Value").First.Value, element.Value)
            If Not expression.StartsWith("=") Then Return expression
            Dim m = Text.RegularExpressions.Regex.Match(expression, "^=(Parameters|Fields)!(\w+)\.Value$")
            If Not m.Success Then Throw New NotSupportedException("Expression " & expression)
            Dim name = m.Groups(2).Value
            If m.Groups(1).Value = "Parameters" Then
                Return If(ParameterValues.ContainsKey(name), ParameterValues(name), "")
            End If
            Dim field = Elements(element.Ancestors.Last, "Field").First(Function(f) f.Attribute("Name").Value = name)
            Dim value = ComponentModel.TypeDescriptor.GetProperties(row)(Elements(field, "DataField").First.Value).GetValue(row)
            Return If(value Is Nothing, "", value.ToString)
        End Function
    End Class

End Namespace
