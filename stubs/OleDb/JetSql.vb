' Stand-in for OLE DB / Jet, used only to run this program on Linux under Mono: rewrites the Jet
' SQL idioms the program's local statements use into SQLite before OleDbCommand hands them on.
' Jet's ? placeholders become @p1, @p2, ... in order (outside quotes and [names]); everything else
' the local screens write (Select/Insert/Update, Max(..) As x, Order By, IsZD=0, 'text') is
' already SQLite.
Option Strict On
Imports System.Text

Namespace Global.OleDb

    Friend NotInheritable Class JetSql
        Private Sub New()
        End Sub

        Friend Shared Function ParameterName(ByVal index As Integer) As String
            Return "@p" & (index + 1).ToString(Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The SQLite text for a Jet statement; placeholders gives the number of ?
        ''' placeholders found.</summary>
        Friend Shared Function Translate(ByVal jet As String, ByRef placeholders As Integer) As String
            Dim sb As New StringBuilder(jet.Length + 16)
            placeholders = 0
            Dim i As Integer = 0
            While i < jet.Length
                Dim c As Char = jet(i)
                Select Case c
                    Case "'"c, """"c, "["c
                        ' Copy a quoted literal or name untouched; a doubled quote stays inside it.
                        Dim close As Char = If(c = "["c, "]"c, c)
                        Dim j As Integer = i + 1
                        While j < jet.Length
                            If jet(j) = close Then
                                If close <> "]"c AndAlso j + 1 < jet.Length AndAlso jet(j + 1) = close Then
                                    j += 2
                                    Continue While
                                End If
                                Exit While
                            End If
                            j += 1
                        End While
                        Dim e As Integer = Math.Min(j, jet.Length - 1)
                        sb.Append(jet, i, e - i + 1)
                        i = e + 1
                    Case "?"c
                        sb.Append(ParameterName(placeholders))
                        placeholders += 1
                        i += 1
                    Case Else
                        sb.Append(c)
                        i += 1
                End Select
            End While
            Return sb.ToString()
        End Function
    End Class

End Namespace
