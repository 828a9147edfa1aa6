Partial Class mFrmSK0421
	Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The input boxes are Private WithEvents, so their Handles clauses must sit in this partial
    ''' class. Assigning a new instance to one of these fields moves those handlers onto the new
    ''' box.
    ''' </summary>
    Private WithEvents txt特売From As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー1From As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー3From As NnsTextBox.NnsTextBox
    Private WithEvents txt特売To As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー1To As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー3To As NnsTextBox.NnsTextBox
End Class
