Partial Class mFrmSK0421
	Inherits System.Windows.Forms.Form


    Private WithEvents txt特売From As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー1From As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー3From As NnsTextBox.NnsTextBox
    Private WithEvents txt特売To As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー1To As NnsTextBox.NnsTextBox
    Private WithEvents txtダミー3To As NnsTextBox.NnsTextBox
End Class
