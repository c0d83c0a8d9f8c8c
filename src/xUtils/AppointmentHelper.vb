' Builds Outlook calendar appointments from jobs and reopens stored items by entry ID.
' CreateJobAppointment composes the subject, location and body from the job and passes them to
' Outlook.Calendar.Create, returning its result, or an empty string when no appointment is made.
' Both methods report failures in message boxes instead of throwing, and treat a "Class not
' registered" message as Outlook being absent.
Imports System
Imports System.Linq
Imports DevExpress.XtraEditors
Imports Belnorex.Data.Objects
Imports Belnorex.xUtils
Imports Belnorex.Resources

Namespace xUtils
Public Class AppointmentHelper

    Public Shared Function CreateJobAppointment(Job As Job) As String
        If Job Is Nothing Then Return ""

        ' A job without a current ETA has no start time, so the user is told and nothing is
        ' created.
        If Job.CurrentETA Is Nothing Then
            XtraMessageBox.Show("Cannot create an appointment as Job " & Job.ID & " does not have a current eta", "No Current ETA")
            Return ""
        End If

        Dim subject, body, location As String
        Dim start As DateTime

        subject = ""
        body = ""
        location = ""

        start = Job.CurrentETA.Value
        ' For example, job 42 with trading name X and technician initials AB gives "(42)-X - AB";
        ' a missing client or technician becomes placeholder text.
        subject = String.Format("({0})-{1} - {2}", Job.ID, If(Job.Client IsNot Nothing, Job.Client.TradingName, "<no client assigned>"), If(Job.TechnicianAssigned IsNot Nothing, Job.TechnicianAssigned.Initials, "<no tech assigned>"))
        location = If(Job.Client IsNot Nothing, If(String.IsNullOrEmpty(Job.Client.Suburb), "<no suburb entered>", Job.Client.Suburb), "<no client assigned>")
        body = Job.GetSummaryText()

        Try
            Return Outlook.Calendar.Create(subject, location, body, start, 60)
        Catch ex As Exception
            If ex.Message.Contains("Class not registered") Then
                XtraMessageBox.Show("Outlook does not appear to be installed, you require at least Office 2003 with Service Pack 2 installed on this computer to use this function")
            Else
                XtraMessageBox.Show(ex.Message)
            End If
            Return ""
        End Try
    End Function

    Public Shared Sub OpenItem(EntryID As String)
        If String.IsNullOrEmpty(EntryID) = False Then
            Try
                Outlook.Calendar.DisplayItem(EntryID)
            Catch ex As Exception
                If ex.Message.Contains("Class not registered") Then
                    XtraMessageBox.Show("Outlook does not appear to be installed, you require at least Office 2003 with Service Pack 2 installed on this computer to use this function")
                Else
                    XtraMessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub


End Class
End Namespace
