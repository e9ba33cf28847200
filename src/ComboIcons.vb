''' <summary>
''' Draws each combo box entry itself. The constructor switches to fixed-height owner drawing.
''' OnDrawItem then paints the background and focus rectangle, and for a ComboBoxIconItem whose
''' image index is not -1 it draws the icon from ImageList followed by the text. An entry of another
''' type, or any exception while drawing, falls back to plain text from the entry's ToString, or
''' from the control's own Text when there is no item index. ComboBoxIconItem carries the text and
''' image index, and its ToString returns the text.
''' </summary>
Public Class ComboIcon
    Inherits ComboBox
    Private _imageList As ImageList = New ImageList
    Public Property ImageList As ImageList
        Get

            Return _imageList
        End Get
        Set(value As ImageList)
            _imageList = value

        End Set
    End Property
    Public Sub New()
        MyBase.New()
        ' Without OwnerDrawFixed the base control paints items itself and OnDrawItem below is not
        ' called.
        Me.DrawMode = Windows.Forms.DrawMode.OwnerDrawFixed
    End Sub

    Protected Overrides Sub OnDrawItem(e As System.Windows.Forms.DrawItemEventArgs)
        e.DrawBackground()
        e.DrawFocusRectangle()
        Dim comboBoxItem As ComboBoxIconItem
        Dim imageSize As Size = Me.ImageList.ImageSize
        Dim bounds As Rectangle = e.Bounds
        Dim textBrush As New SolidBrush(e.ForeColor)
        Try
            ' A non-ComboBoxIconItem entry fails this cast, and an index of -1 fails the Items
            ' lookup; both land in the Catch and get plain text.
            comboBoxItem = CType(Me.Items(e.Index), ComboBoxIconItem)
            If comboBoxItem.ImageIndex <> -1 Then
                Me.ImageList.Draw(e.Graphics, bounds.Left, bounds.Top + 1, comboBoxItem.ImageIndex)
                ' Text begins 20 pixels past the icon width, so with 16-pixel icons it starts 36
                ' pixels from the left edge.
                e.Graphics.DrawString(comboBoxItem.Text, e.Font, textBrush, bounds.Left + imageSize.Width + 20, bounds.Top + 3)
            Else
                e.Graphics.DrawString(comboBoxItem.Text, e.Font, textBrush, bounds.Left, bounds.Top + 3)

            End If
        Catch ex As Exception
            If e.Index <> -1 Then
                e.Graphics.DrawString(Me.Items(e.Index).ToString, e.Font, textBrush, bounds.Left, bounds.Top + 3)
            Else
                e.Graphics.DrawString(Me.Text, e.Font, textBrush, bounds.Left, bounds.Top + 3)
            End If
        End Try
        textBrush.Dispose()
        MyBase.OnDrawItem(e)
    End Sub

End Class

Friend Class ComboBoxIconItem
    Private _text As String = ""
    ''' <summary>
    ''' Defaults to 0, so items built with the text-only constructors still draw the first image;
    ''' only an explicit -1 gives text alone.
    ''' </summary>
    Private _imageIndex As Integer

    Public Sub New()
        Me._text = ""
    End Sub

    Public Sub New(ByVal text As String)
        Me._text = text
    End Sub

    Public Sub New(ByVal text As String, ByVal imageIndex As Integer)
        Me._text = text
        Me._imageIndex = imageIndex
    End Sub

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
        End Set
    End Property

    Public Property ImageIndex() As Integer
        Get
            Return _imageIndex
        End Get
        Set(ByVal value As Integer)
            _imageIndex = value
        End Set
    End Property


    Public Overrides Function ToString() As String
        Return Me._text
    End Function


End Class
