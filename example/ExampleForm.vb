''' <summary>
''' The example host: one LMTextPos and a label that shows its Position.
''' </summary>
Public Class ExampleForm
    Inherits Form

    Private WithEvents textPos As New LMTextPos()
    Private ReadOnly positionLabel As New Label()

    Public Sub New()
        Text = "LMTextPos example"
        textPos.Location = New Point(20, 20)
        positionLabel.Location = New Point(80, 35)
        Controls.Add(textPos)
        Controls.Add(positionLabel)
        ShowPosition()
    End Sub

    Private Sub ShowPosition() Handles textPos.PositionChanged
        positionLabel.Text = "Position: " & textPos.Position
    End Sub

    <STAThread>
    Public Shared Sub Main()
        Application.Run(New ExampleForm())
    End Sub
End Class
