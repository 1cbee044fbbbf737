''' <summary>
''' Models an option that a checkbox turns on, with overridable hooks for reading and writing its
''' value that do nothing at this level. An override option, once set, receives reads and suppresses
''' writes while its own checkbox is checked. Unchecking the box calls GoDefault, which raises
''' GoneDefault. Dependents registered through AddDependent can be unchecked in a cascade or sent to
''' their defaults.
''' </summary>
Public Class OptionBase

    Delegate Sub GoneDefaultEventHandler()

    Public Event GoneDefault As GoneDefaultEventHandler

    Protected Structure dependent
        Dim cont As OptionBase
        Dim resets As Boolean

    End Structure
    Protected dependents As New Collection
    Protected opt_name As String
    Protected cb_tip As String

    Public Overridable Property OptionName() As String
        Get
            Return opt_name
        End Get
        Set(ByVal value As String)
            cb.Text = value
            opt_name = value
        End Set
    End Property


    Public Property TipCb() As String
        Get
            Return cb_tip
        End Get
        Set(ByVal value As String)
            cb_tip = value
        End Set
    End Property

    Public Overridable Sub ReadOption(ByVal optvalue As String)

    End Sub

    Public Overridable Sub WriteOption(ByRef writer As IO.TextWriter)

    End Sub

    ''' <summary>
    ''' Unless forced, a stored value goes to the override option instead of this one, so the linked
    ''' option takes it in this option's place.
    ''' </summary>
    Public Sub ReadOption(ByVal optvalue As String, ByVal force As Boolean)
        If force OrElse (override Is Nothing) Then
            ReadOption(optvalue)
        Else
            override.ReadOption(optvalue)

        End If

    End Sub

    Public Property Over() As OptionBase
        Get
            Return override
        End Get
        Set(ByVal value As OptionBase)
            override = value
        End Set
    End Property

    ''' <summary>
    ''' The value is skipped only when an override exists and its checkbox is checked, so a checked
    ''' override wins; force writes regardless.
    ''' </summary>
    Public Sub WriteOption(ByRef writer As IO.TextWriter, ByVal force As Boolean)
        If force OrElse override Is Nothing OrElse Not override.cb.Checked Then
            WriteOption(writer)
        End If

    End Sub

    Public Overridable Sub SetTips(ByVal tips As ToolTip)
        tips.SetToolTip(cb, cb_tip)
    End Sub

    Public Overloads Sub AddDependent(ByRef cont As UserControl, Optional ByVal resets As Boolean = True)
        Dim d As New dependent
        d.cont = cont
        d.resets = resets
        dependents.Add(d)

    End Sub

    Protected Sub cb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cb.CheckedChanged
        If Not cb.Checked Then
            GoDefault()
        End If

    End Sub

    Public Overridable Sub GoDefault()
        RaiseEvent GoneDefault()
    End Sub

    ''' <summary>
    ''' Follows chains of dependents depth first. Dependents with resets False stay checked, and
    ''' their own dependents are not visited.
    ''' </summary>
    Protected Sub ClearDependents()

        For Each d As dependent In dependents

            If d.resets Then
                d.cont.cb.Checked = False
                d.cont.ClearDependents()
            End If

        Next

    End Sub

    ''' <summary>
    ''' Only unchecked dependents are sent to their defaults. Checked ones keep their values, and no
    ''' chain is followed beyond the direct dependents.
    ''' </summary>
    Public Sub Depends()
        For Each d As dependent In dependents
            If Not d.cont.cb.Checked Then
                d.cont.GoDefault()

            End If

        Next

    End Sub

    Public override As OptionBase


End Class
