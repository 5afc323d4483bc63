' Stand-in for the IE DOM interop assembly mshtml, which is not to be had here: only the interfaces
' and members src/ calls. The browser engine stand-in (stubs/mono-webkit) implements them.
Public Interface IHTMLDocument2
    ReadOnly Property body As IHTMLBodyElement
    ReadOnly Property selection As IHTMLSelectionObject
    Function getElementsByTagName(v As String) As IHTMLElementCollection
End Interface

Public Interface IHTMLSelectionObject
    Function createRange() As IHTMLTxtRange
End Interface

Public Interface IHTMLBodyElement
    Function createTextRange() As IHTMLTxtRange
End Interface

Public Interface IHTMLElementCollection
    Default ReadOnly Property item(index As Object) As Object
End Interface

Public Interface IHTMLElement2
    Sub setAttribute(strAttributeName As String, AttributeValue As Object, Optional lFlags As Integer = 1)
End Interface

Public Interface IHTMLTxtRange
    ReadOnly Property htmlText As String
    ReadOnly Property text As String
    Function moveStart(Unit As String, Optional Count As Integer = 1) As Integer
    Function moveEnd(Unit As String, Optional Count As Integer = 1) As Integer
    Function findText([String] As String, Optional count As Integer = 1073741824, Optional Flags As Integer = 0) As Boolean
    Sub scrollIntoView(Optional fStart As Boolean = True)
    Sub [select]()
End Interface
