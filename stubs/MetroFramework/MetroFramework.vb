' Stand-in for the MetroFramework UI library, which no package registry here serves: the themes,
' style manager, message box and form that the program uses, on plain Windows Forms.
Namespace MetroFramework
    Public Enum MetroThemeStyle
        Light
        Dark
    End Enum

    Public Enum MetroColorStyle
        Blue
        Red
    End Enum

    Public Enum MetroLabelSize
        Small
    End Enum

    Public Enum MetroLabelWeight
        Regular
    End Enum

    Public Class MetroMessageBox
        Public Shared Function Show(owner As IWin32Window, text As String, caption As String, buttons As MessageBoxButtons, icon As MessageBoxIcon) As DialogResult
            Return MessageBox.Show(owner, text, caption, buttons, icon)
        End Function
    End Class
End Namespace

Namespace MetroFramework.Forms
    Public Class MetroForm
        Inherits Form
        Private _theme As MetroThemeStyle
        Private _styleManager As Components.MetroStyleManager

        Public Property Resizable As Boolean

        ''' <summary>
        ''' Dark gives the form a dark background and light text, which its controls take on unless
        ''' they set their own; Light gives back the usual colours.
        ''' </summary>
        Public Property Theme As MetroThemeStyle
            Get
                Return _theme
            End Get
            Set(value As MetroThemeStyle)
                _theme = value
                If value = MetroThemeStyle.Dark Then
                    BackColor = Color.FromArgb(17, 17, 17)
                    ForeColor = Color.FromArgb(204, 204, 204)
                Else
                    ResetBackColor()
                    ResetForeColor()
                End If
            End Set
        End Property

        Public Property StyleManager As Components.MetroStyleManager
            Get
                Return _styleManager
            End Get
            Set(value As Components.MetroStyleManager)
                _styleManager = value
                Theme = value.Theme
            End Set
        End Property
    End Class
End Namespace

Namespace MetroFramework.Components
    Public Class MetroStyleManager
        Inherits System.ComponentModel.Component
        Implements System.ComponentModel.ISupportInitialize
        Private _theme As MetroThemeStyle

        Public Sub New(container As System.ComponentModel.IContainer)
            container.Add(Me)
        End Sub

        Public Property Owner As Forms.MetroForm

        Public Property Theme As MetroThemeStyle
            Get
                Return _theme
            End Get
            Set(value As MetroThemeStyle)
                _theme = value
                If Owner IsNot Nothing Then Owner.Theme = value
            End Set
        End Property

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
