''' <summary>
''' Pairs a display name with a Long ID for list controls. ToString returns only the name, so a list
''' shows the name while ItemData carries the ID back to the caller. Both values default to an empty
''' name and 0 when the parameterless constructor is used.
''' </summary>
Public Class myList

	Private sName As String = ""
	Private iID As Long = 0
	Public Sub New()
	End Sub
	Public Sub New(ByVal Name As String, ByVal ID As Long)
		sName = Name
		iID = ID
	End Sub

	Public Property Name() As String
		Get
			Return sName
		End Get
		Set(ByVal value As String)
			sName = value
		End Set
	End Property

	''' <summary>
	''' Despite its name, this gets and sets the same ID that the constructor stores.
	''' </summary>
	Public Property ItemData() As Long
		Get
			Return iID
		End Get
		Set(ByVal value As Long)
			iID = value
		End Set
	End Property

	Overrides Function ToString() As String
		Return sName
	End Function
End Class

Namespace My.Resources
	
	<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
	Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
	Friend Class Resource1
		
		''' <summary>
		''' Created on first use by ResourceManager and cached for every later call.
		''' </summary>
		Private Shared resourceMan As Global.System.Resources.ResourceManager
		
		''' <summary>
		''' Stays Nothing until Culture is set. This class only stores it.
		''' </summary>
		Private Shared resourceCulture As Global.System.Globalization.CultureInfo
		
		Friend Sub New()
			MyBase.New
		End Sub
		
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
			Get
				' Builds the manager for the "SAM.Resource1" resources in this assembly the first
				' time it is read, then returns the cached instance from then on.
				If Object.ReferenceEquals(resourceMan, Nothing) Then
					Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("SAM.Resource1", GetType(Resource1).Assembly)
					resourceMan = temp
				End If
				Return resourceMan
			End Get
		End Property
		
		<Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
		Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
			Get
				Return resourceCulture
			End Get
			Set
				resourceCulture = value
			End Set
		End Property
	End Class
End Namespace
