' Derives a build version from the executable's last write time, and keeps the run state, the
' saved flag, the menu label and the window title in step. Starting a run relabels the menu item,
' disables the input controls and marks the form unsaved. Marking it saved re-enables the inputs
' only when no run is going and strips the title's asterisk.
Imports System.IO

Partial Public Class frmApiary
    Inherits System.Windows.Forms.Form

    Private WithEvents Label40 As System.Windows.Forms.Label
    Private WithEvents Label45 As System.Windows.Forms.Label

#Region "Properties"
    Public ReadOnly Property Version() As Version
        Get
            ' Year, month and day come from the executable's write time, so rebuilding or touching
            ' the file changes the version.
            Dim lastModifiedDate As Date = System.IO.File.GetLastWriteTime(Application.ExecutablePath)
            ' The revision is the hour and minute as hhmm, so 14:05 gives 1405 and 23:59 gives 2359.
            Return New Version(lastModifiedDate.Year, lastModifiedDate.Month, lastModifiedDate.Day, lastModifiedDate.Hour * 100 + lastModifiedDate.Minute)
        End Get
    End Property
    Const StartDate As Date = #10/1/2000 12:14:00 PM#
    Private ReadOnly Property IsSummer(ByVal month As Integer) As Boolean
        'check if it is summer time: 
        Get
            ' Only months 3 through 9 count, so 2 and 10 both give False.
            If (month > 2 And month < 10) Then
                Return True
            End If
            Return False
        End Get
    End Property

    Private Property IsRunning() As Boolean
        Get
            Return Me._IsRuning
        End Get
        Set(ByVal value As Boolean)
            If value = True Then
                Me.Start_StopToolStripMenuItem.Text = "Stop (F9)"
                Me.EnableInputControls(False)
                Me.IsSaved = False
            Else
                Me.IsSaved = False
                Start_StopToolStripMenuItem.Text = "Start (F9)"

            End If
            Me._IsRuning = value
        End Set
    End Property
    Public Property IsSaved() As Boolean
        Get
            Return _IsSaved
        End Get
        Set(ByVal value As Boolean)
            _IsSaved = value
            If _IsSaved Then
                If Not Me.IsRunning() Then EnableInputControls(True)
                ' Replace removes every asterisk in the title, not only the trailing one.
                Me.Text = Me.Text.Replace("*", "")
            Else
                ' The EndsWith check stops repeated unsaved marks from stacking asterisks.
                If Not Me.Text.EndsWith("*") Then Me.Text &= "*"
            End If
        End Set
    End Property

#End Region


End Class
