' Tracks, per control, whether a watched value differs from a stored baseline. The extender
' setters fill the dictionaries below. Once a control has both monitoring and an event name, Hook
' attaches OnMonitoredEvent to that event. Each raised event then compares the control's current
' property value with its entry in originalValues and adds or removes the control in
' changedControls. ResetDirtyFlags empties that list and re-reads every baseline. The setters may
' run in any order, because Hook returns early until both of its inputs are present.
Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' Extender that the form designers place on a form (FormChangedComponent1) to tell whether the user
''' has edited it since it was loaded or saved. Each control names the event that signals an edit
''' (SetChangeEventToMonitor) and the property that holds its value (SetValueNameToMonitor).
''' BriteRexMain.ResetChanges calls ResetDirtyFlags; CheckChanges reads ControlsThatHaveChanged.
''' </summary>
<ProvideProperty("MonitorForChanges", GetType(Control))>
<ProvideProperty("ChangeEventToMonitor", GetType(Control))>
<ProvideProperty("ValueNameToMonitor", GetType(Control))>
Public Class FormChangedComponent
    Inherits Component
    Implements IExtenderProvider

    Private ReadOnly monitored As New Dictionary(Of Control, Boolean)
    Private ReadOnly eventNames As New Dictionary(Of Control, String)
    Private ReadOnly valueNames As New Dictionary(Of Control, String)
    ''' <summary>
    ''' Holds the event name already attached for each control, so repeated Hook calls from the two
    ''' setters add the handler only once for a given name.
    ''' </summary>
    Private ReadOnly hooked As New Dictionary(Of Control, String)
    Private ReadOnly originalValues As New Dictionary(Of Control, Object)
    Private ReadOnly changedControls As New List(Of Control)

    Public Sub New()
    End Sub

    Public Sub New(ByVal container As IContainer)
        ' Adding itself to the container ties this component's disposal to the container, as with
        ' designer-created components.
        If container IsNot Nothing Then container.Add(Me)
    End Sub

    Public Function CanExtend(ByVal extendee As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return TypeOf extendee Is Control
    End Function

    ''' <summary>The controls edited since the last ResetDirtyFlags.</summary>
    Public ReadOnly Property ControlsThatHaveChanged As List(Of Control)
        Get
            Return changedControls
        End Get
    End Property

    Public Function GetMonitorForChanges(ByVal ctl As Control) As Boolean
        Dim value As Boolean
        Return monitored.TryGetValue(ctl, value) AndAlso value
    End Function

    Public Sub SetMonitorForChanges(ByVal ctl As Control, ByVal value As Boolean)
        monitored(ctl) = value
        Hook(ctl)
    End Sub

    Public Function GetChangeEventToMonitor(ByVal ctl As Control) As String
        ' When no entry exists, TryGetValue overwrites value with Nothing, so callers get Nothing
        ' rather than "". The tests against "" in this class still hold, because Visual Basic
        ' treats Nothing as an empty string in = comparisons.
        Dim value As String = ""
        eventNames.TryGetValue(ctl, value)
        Return value
    End Function

    Public Sub SetChangeEventToMonitor(ByVal ctl As Control, ByVal value As String)
        eventNames(ctl) = If(value, "")
        Hook(ctl)
    End Sub

    Public Function GetValueNameToMonitor(ByVal ctl As Control) As String
        Dim value As String = ""
        valueNames.TryGetValue(ctl, value)
        Return value
    End Function

    Public Sub SetValueNameToMonitor(ByVal ctl As Control, ByVal value As String)
        valueNames(ctl) = If(value, "")
        ' The baseline is whatever the property holds at the moment the name is set;
        ' ResetDirtyFlags replaces it later.
        originalValues(ctl) = ReadValue(ctl)
    End Sub

    ''' <summary>Takes the present values as the unchanged ones and forgets the edits.</summary>
    Public Sub ResetDirtyFlags()
        changedControls.Clear()
        ' Covers every control that has a value name, whether or not it is monitored.
        For Each ctl As Control In New List(Of Control)(valueNames.Keys)
            originalValues(ctl) = ReadValue(ctl)
        Next
    End Sub

    Private Sub Hook(ByVal ctl As Control)
        If Not GetMonitorForChanges(ctl) Then Return
        Dim eventName As String = GetChangeEventToMonitor(ctl)
        If eventName = "" Then Return
        Dim done As String = Nothing
        If hooked.TryGetValue(ctl, done) AndAlso done = eventName Then Return
        Dim info As EventInfo = ctl.GetType().GetEvent(eventName)
        If info Is Nothing Then Return
        Dim handlerMethod As MethodInfo = GetType(FormChangedComponent).GetMethod("OnMonitoredEvent", BindingFlags.Instance Or BindingFlags.NonPublic)
        ' With throwOnBindFailure False, an event whose delegate cannot bind to (Object,
        ' EventArgs) yields Nothing instead of an exception, and the control stays unhooked.
        Dim handler As [Delegate] = [Delegate].CreateDelegate(info.EventHandlerType, Me, handlerMethod, False)
        If handler Is Nothing Then Return
        info.AddEventHandler(ctl, handler)
        hooked(ctl) = eventName
    End Sub

    Private Sub OnMonitoredEvent(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctl As Control = TryCast(sender, Control)
        If ctl Is Nothing OrElse Not GetMonitorForChanges(ctl) Then Return
        Dim changed As Boolean
        ' Without a value name, every firing of the event counts as an edit.
        If GetValueNameToMonitor(ctl) = "" Then
            changed = True
        Else
            Dim original As Object = Nothing
            originalValues.TryGetValue(ctl, original)
            ' Object.Equals handles Nothing on either side. For example, a Text baseline "A"
            ' edited to "AB" marks the control, and editing it back to "A" takes it off the list.
            changed = Not Object.Equals(original, ReadValue(ctl))
        End If
        If changed Then
            If Not changedControls.Contains(ctl) Then changedControls.Add(ctl)
        Else
            changedControls.Remove(ctl)
        End If
    End Sub

    Private Function ReadValue(ByVal ctl As Control) As Object
        Dim valueName As String = GetValueNameToMonitor(ctl)
        If valueName = "" Then Return Nothing
        Dim prop As PropertyInfo = ctl.GetType().GetProperty(valueName)
        ' Missing properties, indexed properties and getters that throw all read as Nothing. Such
        ' a control compares Nothing with Nothing and never counts as changed.
        If prop Is Nothing OrElse prop.GetIndexParameters().Length > 0 Then Return Nothing
        Try
            Return prop.GetValue(ctl, Nothing)
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
End Class
