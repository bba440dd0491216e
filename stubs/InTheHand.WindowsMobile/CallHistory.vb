' Stand-in for the Windows Mobile phone's call log, which only a phone holds. It reads the calls
' from the CSV file named by the environment variable CALL_HISTORY, one call a line:
' Type,Start,End (for example Outgoing,2026-12-10 10:00:00,2026-12-10 10:02:40), dates in the
' invariant culture, newest first as the phone lists them. With CALL_HISTORY unset the log is empty.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO

Namespace Telephony

    Public Enum CallType
        Outgoing
        Incoming
        Missed
    End Enum

    Public Class CallLogEntry
        Public Property CallType As CallType
        Public Property StartTime As DateTime
        Public Property EndTime As DateTime
    End Class

    Public Class CallHistory
        Private ReadOnly calls As New List(Of CallLogEntry)

        Public Sub New()
            Dim path As String = Environment.GetEnvironmentVariable("CALL_HISTORY")
            If String.IsNullOrEmpty(path) Then Return
            For Each line As String In File.ReadAllLines(path)
                If line.Trim() = "" Then Continue For
                Dim parts() As String = line.Split(","c)
                calls.Add(New CallLogEntry With {
                    .CallType = CType([Enum].Parse(GetType(CallType), parts(0).Trim()), CallType),
                    .StartTime = DateTime.Parse(parts(1).Trim(), CultureInfo.InvariantCulture),
                    .EndTime = DateTime.Parse(parts(2).Trim(), CultureInfo.InvariantCulture)})
            Next
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return calls.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As CallLogEntry
            Get
                Return calls(index)
            End Get
        End Property
    End Class

End Namespace
