' Lets the user replace the small, medium and large images of a DBItemImageSet. Initialise stores
' the set and shows its current images, and must run before the dialog is used. Clicking a picture
' box loads a chosen file into it and marks that box through its Tag. OK copies only the marked
' boxes back into the set; Cancel leaves the set unchanged.
Imports CarbonMixerDataEngine

Public Class ImagePicker

    Private _imageSet As DBItemImageSet

    Public Sub Initialise(ByVal imageSet As DBItemImageSet)
        _imageSet = imageSet
        SmallPictureBox.Image = imageSet.SmallImage
        MediumPictureBox.Image = imageSet.MediumImage
        LargePictureBox.Image = imageSet.LargeImage
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' A Tag is set only after a file has loaded, so sizes the user did not change keep their
        ' original images.
        If SmallPictureBox.Tag IsNot Nothing Then _imageSet.SmallImage = SmallPictureBox.Image
        If MediumPictureBox.Tag IsNot Nothing Then _imageSet.MediumImage = MediumPictureBox.Image
        If LargePictureBox.Tag IsNot Nothing Then _imageSet.LargeImage = LargePictureBox.Image
        DialogResult = Windows.Forms.DialogResult.OK
        Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub SmallPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmallPictureBox.Click
        ChooseImageFile(SmallPictureBox)
    End Sub

    Private Sub MediumPictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediumPictureBox.Click
        ChooseImageFile(MediumPictureBox)
    End Sub

    Private Sub LargePictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargePictureBox.Click
        ChooseImageFile(LargePictureBox)
    End Sub


    Private Sub ChooseImageFile(ByVal pictureBox As PictureBox)
        Dim openDialog_ As OpenFileDialog

        openDialog_ = New OpenFileDialog

        Try
            openDialog_.Filter = "Image Files(*.BMP;*.JPG;*.PNG;*.GIF)|*.BMP;*.JPG;*.GIF;*.PNG;"
            ' Cancelling leaves the box's image and Tag as they were, and Finally still disposes
            ' the dialog.
            If openDialog_.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
            pictureBox.Load(openDialog_.FileName)
            ' The Tag is set only if Load succeeds, so a failed load leaves the box unmarked for
            ' OK_Button_Click.
            pictureBox.Tag = New Object
        Finally
            openDialog_.Dispose()
        End Try
    End Sub

End Class
