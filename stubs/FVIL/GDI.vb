' Stand-in for the FVIL image library, which can't be had here: only what src/ calls.

Namespace GDI

	''' <summary>
	''' How a CFviImageView draws: its magnification and the A-scope overlay. The form's Designer
	''' reads it serialized from the form's resources.
	''' </summary>
	<Serializable>
	Public Class CFviDisplay
		Public Property Magnification As Double = 1.0
		Public ReadOnly Property OverlayAscope As New CFviOverlayAscope
	End Class

	''' <summary>
	''' While Active, the view draws the grey-level profile of the image row through its centre.
	''' </summary>
	<Serializable>
	Public Class CFviOverlayAscope
		Public Property Active As Boolean
	End Class

End Namespace
