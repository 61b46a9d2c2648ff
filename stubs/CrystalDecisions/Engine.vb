' Stand-in for Crystal Reports (CrystalDecisions.CrystalReports.Engine), used only to run this
' program without it. A report's layout is a plain-text embedded resource (see ReportClass):
'
'     # comment
'     [Section1]
'     txtName=default text
'     [Section2]
'     ...
'
' Blank lines and lines starting with # are skipped; "[name]" starts a section; "name=text" adds a
' text object (name and default text, both trimmed) to the current section. Names are unique in a
' report. PrintToPrinter writes the filled report as text into the print folder
' (stubs/Shared/PrintFolder.vb).
Option Strict On
Imports System.IO
Imports System.Text

Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits System.ComponentModel.Component

        Private m_Definition As ReportDefinition
        Private ReadOnly m_PrintOptions As New PrintOptions()

        Public Sub New()
        End Sub

        ''' <summary>The report's sections and objects, loaded on first use.</summary>
        Public ReadOnly Property ReportDefinition() As ReportDefinition
            Get
                If m_Definition Is Nothing Then m_Definition = LoadDefinition()
                Return m_Definition
            End Get
        End Property

        Public ReadOnly Property PrintOptions() As PrintOptions
            Get
                Return m_PrintOptions
            End Get
        End Property

        ''' <summary>Where the layout comes from; a plain ReportDocument has none.</summary>
        Friend Overridable Function LoadDefinition() As ReportDefinition
            Throw New InvalidOperationException("No report is loaded.")
        End Function

        ''' <summary>
        ''' Prints the filled report: one new file in the print folder, its first line
        ''' PrintOptions.PrinterName, then per copy every text object as "name: text" in layout
        ''' order (line breaks in a text become spaces), copies separated by an empty line. The
        ''' layout has one page, so collated and the page range change nothing.
        ''' </summary>
        Public Overridable Sub PrintToPrinter(ByVal nCopies As Integer, ByVal collated As Boolean, ByVal startPageN As Integer, ByVal endPageN As Integer)
            Dim lines As New List(Of String)()
            lines.Add(If(m_PrintOptions.PrinterName, ""))
            For copy As Integer = 1 To Math.Max(nCopies, 1)
                If copy > 1 Then lines.Add("")
                For Each sec As Section In ReportDefinition.Sections
                    For Each obj As ReportObject In sec.ReportObjects
                        Dim textObj As TextObject = TryCast(obj, TextObject)
                        If textObj IsNot Nothing Then
                            lines.Add(textObj.Name & ": " & OneLine(textObj.Text))
                        End If
                    Next
                Next
            Next
            PrintFolder.WriteNewFile(Me.GetType().Name, lines)
        End Sub

        Private Shared Function OneLine(ByVal text As String) As String
            If text Is Nothing Then Return ""
            Return text.Replace(vbCrLf, " ").Replace(vbCr, " ").Replace(vbLf, " ")
        End Function

    End Class

    ''' <summary>
    ''' A report whose layout is embedded in the assembly of the class that derives from it, under
    ''' the manifest name ResourceName (or, failing that, a name ending in "." &amp; ResourceName).
    ''' </summary>
    Public Class ReportClass
        Inherits ReportDocument

        Private m_ResourceName As String = ""

        Public Sub New()
        End Sub

        Public Overridable Property ResourceName() As String
            Get
                Return m_ResourceName
            End Get
            Set(ByVal value As String)
                m_ResourceName = value
            End Set
        End Property

        Friend Overrides Function LoadDefinition() As ReportDefinition
            Dim name As String = ResourceName
            Dim asm As System.Reflection.Assembly = Me.GetType().Assembly
            Dim stream As Stream = Nothing
            If Not String.IsNullOrEmpty(name) Then
                stream = asm.GetManifestResourceStream(name)
                If stream Is Nothing Then
                    For Each candidate As String In asm.GetManifestResourceNames()
                        If candidate.EndsWith("." & name, StringComparison.Ordinal) Then
                            stream = asm.GetManifestResourceStream(candidate)
                            Exit For
                        End If
                    Next
                End If
            End If
            If stream Is Nothing Then
                Throw New FileNotFoundException("Report layout """ & name & """ is not embedded in " & asm.GetName().Name & ".", name)
            End If
            Using reader As New StreamReader(stream, Encoding.UTF8)
                Return ReportDefinition.Parse(reader, name)
            End Using
        End Function

    End Class

    Public Class PrintOptions
        Private m_PrinterName As String = ""

        Public Property PrinterName() As String
            Get
                Return m_PrinterName
            End Get
            Set(ByVal value As String)
                m_PrinterName = value
            End Set
        End Property
    End Class

    Public Class ReportDefinition
        Private ReadOnly m_Sections As New Sections()
        Private ReadOnly m_Objects As New ReportObjects()

        Friend Sub New()
        End Sub

        ''' <summary>The sections in layout order; Sections(0) is the first.</summary>
        Public ReadOnly Property Sections() As Sections
            Get
                Return m_Sections
            End Get
        End Property

        ''' <summary>Every object of the report, in layout order.</summary>
        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return m_Objects
            End Get
        End Property

        Friend Shared Function Parse(ByVal reader As TextReader, ByVal sourceName As String) As ReportDefinition
            Dim def As New ReportDefinition()
            def.m_Objects.SourceName = sourceName
            Dim current As Section = Nothing
            Dim lineNo As Integer = 0
            Dim line As String = reader.ReadLine()
            While line IsNot Nothing
                lineNo += 1
                Dim t As String = line.Trim()
                If t.Length = 0 OrElse t.StartsWith("#", StringComparison.Ordinal) Then
                    ' skipped
                ElseIf t.StartsWith("[", StringComparison.Ordinal) AndAlso t.EndsWith("]", StringComparison.Ordinal) Then
                    current = New Section(t.Substring(1, t.Length - 2).Trim(), sourceName)
                    def.m_Sections.Add(current)
                Else
                    Dim eq As Integer = t.IndexOf("="c)
                    If eq <= 0 OrElse current Is Nothing Then
                        Throw New FormatException(sourceName & " line " & lineNo.ToString() & ": expected [section] or name=text, found """ & line & """.")
                    End If
                    Dim obj As New TextObject(t.Substring(0, eq).Trim(), t.Substring(eq + 1).Trim())
                    If def.m_Objects.Contains(obj.Name) Then
                        Throw New FormatException(sourceName & " line " & lineNo.ToString() & ": object """ & obj.Name & """ appears twice.")
                    End If
                    current.ReportObjects.Add(obj)
                    def.m_Objects.Add(obj)
                End If
                line = reader.ReadLine()
            End While
            Return def
        End Function
    End Class

    Public Class Sections
        Implements System.Collections.IEnumerable

        Private ReadOnly m_List As New List(Of Section)()

        Friend Sub New()
        End Sub

        Friend Sub Add(ByVal sec As Section)
            m_List.Add(sec)
        End Sub

        Default Public ReadOnly Property Item(ByVal index As Integer) As Section
            Get
                Return m_List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    Public Class Section
        Private ReadOnly m_Name As String
        Private ReadOnly m_Objects As New ReportObjects()

        Friend Sub New(ByVal name As String, ByVal sourceName As String)
            m_Name = name
            m_Objects.SourceName = sourceName
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property

        ''' <summary>This section's objects, in layout order.</summary>
        Public ReadOnly Property ReportObjects() As ReportObjects
            Get
                Return m_Objects
            End Get
        End Property
    End Class

    Public Class ReportObjects
        Implements System.Collections.IEnumerable

        Private ReadOnly m_List As New List(Of ReportObject)()
        Friend SourceName As String = ""

        Friend Sub New()
        End Sub

        Friend Sub Add(ByVal obj As ReportObject)
            m_List.Add(obj)
        End Sub

        Friend Function Contains(ByVal name As String) As Boolean
            Return m_List.Exists(Function(o) o.Name = name)
        End Function

        ''' <summary>The object of that name; throws ArgumentException when the layout has none.</summary>
        Default Public ReadOnly Property Item(ByVal name As String) As ReportObject
            Get
                Dim found As ReportObject = m_List.Find(Function(o) o.Name = name)
                If found Is Nothing Then
                    Throw New ArgumentException("The report layout " & SourceName & " has no object named """ & name & """.", "name")
                End If
                Return found
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As ReportObject
            Get
                Return m_List(index)
            End Get
        End Property

        Public ReadOnly Property Count() As Integer
            Get
                Return m_List.Count
            End Get
        End Property

        Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return m_List.GetEnumerator()
        End Function
    End Class

    Public MustInherit Class ReportObject
        Private ReadOnly m_Name As String

        Friend Sub New(ByVal name As String)
            m_Name = name
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return m_Name
            End Get
        End Property
    End Class

    Public Class TextObject
        Inherits ReportObject

        Private m_Text As String

        Friend Sub New(ByVal name As String, ByVal text As String)
            MyBase.New(name)
            m_Text = text
        End Sub

        Public Property Text() As String
            Get
                Return m_Text
            End Get
            Set(ByVal value As String)
                m_Text = value
            End Set
        End Property
    End Class

End Namespace
