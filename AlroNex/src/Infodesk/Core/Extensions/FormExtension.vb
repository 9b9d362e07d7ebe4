Imports System.Runtime.CompilerServices

Namespace Infodesk.Core.Items

  ''' <summary>
  ''' Message boxes called on a form: Me.ShowMsgBox(text, …). Visual Basic binds every unqualified
  ''' ShowMsgBox inside a form to an extension that applies to the form (as Me.ShowMsgBox), also in
  ''' the form's Shared methods, where that fails. So these live apart from Common, in the namespace
  ''' that the forms calling Me.ShowMsgBox import (StartWizardForm, with Shared callers, does not);
  ''' the second overload serves ShowMsgBox(Me, text, …) in those forms.
  ''' </summary>
  Public Module FormExtension

    <Extension>
    Public Function ShowMsgBox(form As Control, text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None, Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
      Return Common.ShowMsgBox(form, text, buttons, icon, defaultButton)
    End Function

    <Extension>
    Public Function ShowMsgBox(form As Control, owner As Control, text As String, Optional buttons As MessageBoxButtons = MessageBoxButtons.OK, Optional icon As MessageBoxIcon = MessageBoxIcon.None, Optional defaultButton As MessageBoxDefaultButton = MessageBoxDefaultButton.Button1) As DialogResult
      Return Common.ShowMsgBox(owner, text, buttons, icon, defaultButton)
    End Function

  End Module
End Namespace
