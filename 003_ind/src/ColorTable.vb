Imports System.Diagnostics
Imports System.Drawing

''' <summary>
''' Represents the color table collection.
''' </summary>
<DebuggerNonUserCode()>
<DebuggerStepThrough()>
Public NotInheritable Class ColorTable
    Inherits TableBase(Of Color)
    ''' <summary>
    ''' Initializes a new instance of the <see cref="ColorTable" /> class.
    ''' </summary>
    ''' <param name="header">The RTF header instance.</param>
    Friend Sub New(ByVal header As RtfHeader)
        ' Typed table of colors whose storage and lookup come entirely from TableBase, built on
        ' the given RTF header.
        MyBase.New(header)
    End Sub
End Class
