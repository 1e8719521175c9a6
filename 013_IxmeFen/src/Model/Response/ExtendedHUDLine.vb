' Groups the fee lines of one response under fixed properties, one per kind of recorded document
' or charge, so callers reach each line by name instead of searching a list. Every property is a
' plain get/set over its own private field, with no validation, defaulting or checks between
' properties, so the class keeps no rules of its own. The properties are independent: setting or
' clearing one leaves the others untouched, and the values can be assigned in any order. The
' attributes mark the class as serializable and as generated from a schema by the xsd tool.
Imports System.Xml.Serialization


Namespace Model.Response
    ''' <summary>
    ''' Element names follow the property names, including the 2010 suffix, so renaming one stops it
    ''' being read. Each line is Nothing when its element is absent, so check it before reading.
    ''' </summary>
    <Serializable(), _
    System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class ExtendedHUDLine


        ''' <summary>
        ''' Like every setter in this class, this one accepts Nothing and stores it as is, which
        ''' leaves the line absent.
        ''' </summary>
        Private deed2010Field As BasicHUDLine
        Public Property Deed2010() As BasicHUDLine
            Get
                Return Me.deed2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.deed2010Field = value
            End Set
        End Property


        ''' <summary>
        ''' The only line typed as MortgageLine, which also carries IntangibleTax. All the others
        ''' are BasicHUDLine and hold only a description and an amount.
        ''' </summary>
        Private mortgage2010Field As MortgageLine
        Public Property Mortgage2010() As MortgageLine
            Get
                Return Me.mortgage2010Field
            End Get
            Set(value As MortgageLine)
                Me.mortgage2010Field = value
            End Set
        End Property


        Private release2010Field As BasicHUDLine
        Public Property Release2010() As BasicHUDLine
            Get
                Return Me.release2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.release2010Field = value
            End Set
        End Property


        Private assignment2010Field As BasicHUDLine
        Public Property Assignment2010() As BasicHUDLine
            Get
                Return Me.assignment2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.assignment2010Field = value
            End Set
        End Property


        Private pOA2010Field As BasicHUDLine
        Public Property POA2010() As BasicHUDLine
            Get
                Return Me.pOA2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.pOA2010Field = value
            End Set
        End Property


        Private subordination2010Field As BasicHUDLine
        Public Property Subordination2010() As BasicHUDLine
            Get
                Return Me.subordination2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.subordination2010Field = value
            End Set
        End Property


        Private notorial2010Field As BasicHUDLine
        Public Property Notorial2010() As BasicHUDLine
            Get
                Return Me.notorial2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.notorial2010Field = value
            End Set
        End Property


        ''' <summary>
        ''' Though named for a mortgage, this line is a BasicHUDLine, so code that needs
        ''' IntangibleTax must read Mortgage2010 instead.
        ''' </summary>
        Private residentialMortgage2010Field As BasicHUDLine
        Public Property ResidentialMortgage2010() As BasicHUDLine
            Get
                Return Me.residentialMortgage2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.residentialMortgage2010Field = value
            End Set
        End Property


        ''' <summary>
        ''' Holds charges that have no dedicated property here. The class computes no totals, so any
        ''' sum across lines, including this one, is left to callers.
        ''' </summary>
        Private other2010Field As BasicHUDLine
        Public Property Other2010() As BasicHUDLine
            Get
                Return Me.other2010Field
            End Get
            Set(value As BasicHUDLine)
                Me.other2010Field = value
            End Set
        End Property
    End Class
End Namespace
