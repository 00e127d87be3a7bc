Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.IO
Imports CarbonMixerDataEngine.FileManager

''' <summary>
''' References to database entry images.
''' Images can be loaded and saved via this class.
''' Images can be loaded at 16x16, 32x32, and 128x128.
''' </summary>
''' <remarks></remarks>
Public Class DBItemImageSet
    ' Whenever images are loaded or saved, fire event
    Public Event ImageChanged()

    ' Names of default directory and base file
    Private _baseName, _defaultName As String

    ' Actual image references
    Private _smallImage, _mediumImage, _largeImage As Image

    ' Default image (when specific default not found)
    Private Shared ReadOnly DEFAULT_IMAGE As String = ENERGY_SYSTEM_IMAGES_PATH & Path.DirectorySeparatorChar & "unknown.png"
    ' Sizes
    Private Shared ReadOnly SMALL As Int32 = 16
    ''' <summary>
    ''' Each size is looked up in this order: user folder under the item name, shipped folder under
    ''' the item name, shipped folder under the default name, then unknown.png.
    ''' </summary>
    Private Shared ReadOnly MEDIUM As Int32 = 32
    Private Shared ReadOnly LARGE As Int32 = 128

    ''' <summary>
    ''' Fetches the images based on default name and specific token
    ''' </summary>
    ''' <param name="defaultName">Filename to use when fetching the default image. 
    ''' Will fetch (DEFAULT)_(SIZE).png by default.</param>
    ''' <param name="baseName">Specific subdirectory to use when fetching image.
    ''' Will try to fetch this image first before defaulting.</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal defaultName As String, ByVal baseName As String)
        _defaultName = defaultName
        ' Only the base name is sanitized. The default name goes into paths unchanged.
        _baseName = MakeSafe(baseName)
        LoadImages()
    End Sub

    ''' <summary>
    ''' Fetches the images based on an <c>EnergyObject</c>'s name and type
    ''' </summary>
    ''' <param name="energyObject"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal energyObject As CarbonMixerDataEngine.EnergyObject)
        _defaultName = energyObject.EnergyObjectType.ToString()
        _baseName = MakeSafe(energyObject.EnergyObjectName)
        LoadImages()
    End Sub

    ''' <summary>
    ''' Ensure that the given string will pass as a legit Windows filename
    ''' </summary>
    ''' <param name="str">The string to be made safe</param>
    ''' <returns>A string with all invalid filename characters replaced with underscores</returns>
    ''' <remarks>Invalid filename characters are those returned by 
    ''' <c>Path.GetInvalidFileNameChars</c>, which appears to be a safe subset of the full set of
    ''' characters that ought to be avoided (for example, most unicode characters shouldn't pass)
    ''' but theoretically valid within a filename.</remarks>
    Private Function MakeSafe(ByVal str As String) As String
        Dim safeString As String = str
        ' For example "a/b" becomes "a_b". Different names can map to one file, since "a:b" also
        ' becomes "a_b".
        For Each ch As Char In Path.GetInvalidFileNameChars()
            safeString = safeString.Replace(ch, "_")
        Next
        Return safeString
    End Function

    ' Called at time of construction
    ' Sets the default images.
    ' Note: if the images were split (possible but somewhat pointless) across multiple locations,
    ' there are situations where there would be more important to replace a specific size's image
    ' than another. But this is a somewhat contrived scenario.
    Private Sub LoadImages()
        ' Image.FromFile keeps each file locked until its image is disposed.
        _smallImage = Image.FromFile(FindImagePath(SMALL))
        _mediumImage = Image.FromFile(FindImagePath(MEDIUM))
        _largeImage = Image.FromFile(FindImagePath(LARGE))
    End Sub

    ' Getter will simply retrieve the image and pass along the value
    ' Setter will save the image to the specific directory and replace it with resized image
    ' This should have the effect of allowing existing images to be used.
    ' (Alternatively, the getter could return null to force the caller to use the default image)
    Public Property SmallImage() As Image
        Get
            Return _smallImage
        End Get
        Set(ByVal value As Image)
            ' Disposing first releases the lock on a previously loaded user file, so SaveImage can
            ' overwrite it.
            _smallImage.Dispose()
            ' If saving fails, the caller's unresized image is kept, and ImageChanged still fires.
            _smallImage = SaveImage(value, SMALL)
            RaiseEvent ImageChanged()
        End Set
    End Property

    Public Property MediumImage() As Image
        Get
            Return _mediumImage
        End Get
        Set(ByVal value As Image)
            _mediumImage.Dispose()
            _mediumImage = SaveImage(value, MEDIUM)
            RaiseEvent ImageChanged()
        End Set
    End Property

    Public Property LargeImage() As Image
        Get
            Return _largeImage
        End Get
        Set(ByVal value As Image)
            _largeImage.Dispose()
            _largeImage = SaveImage(value, LARGE)
            RaiseEvent ImageChanged()
        End Set
    End Property

    Private Function FindImagePath(ByVal size As Int32) As String
        Dim path As String = BaseImagePath(size)
        If System.IO.File.Exists(path) Then Return path
        path = DefaultImagePath(size)
        If System.IO.File.Exists(path) Then Return path
        path = FallbackImagePath(size)
        If System.IO.File.Exists(path) Then Return path

        Return DEFAULT_IMAGE
    End Function

    Private Function BaseImagePath(ByVal size As Int32) As String
        Return USER_ENERGY_SYSTEM_IMAGES_PATH & Path.DirectorySeparatorChar & _baseName & "_" & size & ".png"
    End Function

    Private Function DefaultImagePath(ByVal size As Int32) As String
        Return ENERGY_SYSTEM_IMAGES_PATH & Path.DirectorySeparatorChar & _baseName & "_" & size & ".png"
    End Function

    Private Function FallbackImagePath(ByVal size As Int32) As String
        Return ENERGY_SYSTEM_IMAGES_PATH & Path.DirectorySeparatorChar & _defaultName & "_" & size & ".png"
    End Function

    ''' <summary>
    ''' Always writes to the user folder, so the next load prefers this file over the shipped ones.
    ''' A new Bitmap saved by file name is written as PNG, which matches the .png extension.
    ''' </summary>
    Private Function SaveImage(ByVal image As Image, ByVal size As Int32) As Image
        Dim path As String = BaseImagePath(size)
        Dim resizedImage As Image = Nothing
        Try
            resizedImage = Resize(image, size)
            resizedImage.Save(path)
            Return resizedImage
        Catch ex As Exception
            If resizedImage IsNot Nothing Then resizedImage.Dispose()
            MessageBox.Show("Sorry, the image could not be saved!")
        End Try
        Return image
    End Function

    ''' <summary>
    ''' Stretches to size by size without keeping the aspect ratio, e.g. 200×100 becomes 128×128.
    ''' </summary>
    Private Function Resize(ByVal image As Image, ByVal size As Int32) As Image
        Dim scaled As Bitmap = New Bitmap(size, size)
        Dim graphics As Graphics = Graphics.FromImage(scaled)
        graphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        graphics.DrawImage(image, New Rectangle(0, 0, size, size), _
                                New Rectangle(0, 0, image.Width, image.Height), GraphicsUnit.Pixel)
        graphics.Dispose()
        Return scaled
    End Function

End Class
