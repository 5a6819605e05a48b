' Stands in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which no
' registry serves here. It holds only what the program calls: DriveListBox, LabelArray and VB6.Format.
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.Compatibility.VB6

    ''' <summary>
    ''' A drop-down list of the machine's drives, shown the VB6 way ("c: [label]"), with the current
    ''' drive selected.
    ''' </summary>
    Public Class DriveListBox
        Inherits ComboBox

        Public Sub New()
            DropDownStyle = ComboBoxStyle.DropDownList
            Dim current As String = Path.GetPathRoot(Directory.GetCurrentDirectory())
            For Each d As DriveInfo In DriveInfo.GetDrives()
                Dim item As String = d.Name.Substring(0, 1).ToLower() & ":"
                If d.IsReady AndAlso d.VolumeLabel <> "" AndAlso d.VolumeLabel <> d.Name Then item &= " [" & d.VolumeLabel & "]"
                Dim index As Integer = Items.Add(item)
                If String.Equals(d.Name, current, StringComparison.OrdinalIgnoreCase) Then SelectedIndex = index
            Next
        End Sub
    End Class

    ''' <summary>
    ''' The designer's holder for an array of labels; it only takes part in the form's initialisation.
    ''' </summary>
    Public Class LabelArray
        Inherits Component
        Implements ISupportInitialize

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Module Support
        ''' <summary>Formats as Strings.Format does.</summary>
        Public Function Format(ByVal expression As Object, Optional ByVal style As String = "") As String
            Return Strings.Format(expression, style)
        End Function
    End Module

End Namespace
