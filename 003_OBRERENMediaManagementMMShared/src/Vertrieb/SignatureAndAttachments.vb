' Bundles one signature string with a collection of attachment strings.
Imports System.Collections.ObjectModel

Namespace Vertrieb
Public Structure SignatureAndAttachments
  Public Signature As String
  Public Attachments As Collection(Of String)
End Structure
End Namespace
