' Stand-in for the MetroFramework UI library's controls: each is the Windows Forms control it
' stands for, with the extra members the program's designer files set as plain properties.
Namespace MetroFramework.Controls
    Public Class MetroButton
        Inherits Button
        Public Property UseSelectable As Boolean
        Public Property Style As MetroColorStyle
        Public Property Theme As MetroThemeStyle
    End Class

    Public Class MetroTile
        Inherits MetroButton
        Public Property ActiveControl As Control
    End Class

    Public Class MetroGrid
        Inherits DataGridView
    End Class

    Public Class MetroTextBox
        Inherits TextBox
        Public ReadOnly Property CustomButton As New MetroButton
        Public Property UseSelectable As Boolean
        Public Property PromptText As String
        Public Property WaterMark As String
        Public Property WaterMarkColor As Color
        Public Property WaterMarkFont As Font
    End Class

    Public Class MetroLabel
        Inherits Label
        Public Property FontSize As MetroLabelSize
        Public Property FontWeight As MetroLabelWeight
    End Class

    Public Class MetroCheckBox
        Inherits CheckBox
        Public Property UseSelectable As Boolean
    End Class
End Namespace
