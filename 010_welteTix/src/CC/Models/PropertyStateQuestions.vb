' Holds one hundred string values in a plain data object for XmlSerializer and field-based
' serializers, with no logic of its own. Each public property passes straight through to one
' private field, so the fields are the only state and no call order is needed: any property can be
' set or read at any time. XmlSerializer reads the public properties to write one child element
' per value, and on read it sets them back through the same properties. The GeneratedCodeAttribute
' marks the class as xsd tool output, so generating again from the schema replaces this file and
' any hand edits in it.
Namespace CC.Models


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True)>
    Partial Public Class PropertyStateQuestions

        ''' <summary>
        ''' PropertyStateQuestions holds the questionnaire as one hundred independent strings in two
        ''' numbered runs, Q1 to Q50 and V1 to V50. Nothing in the class ties a Q member to the V
        ''' member with the same number. Any pairing by number is kept by the code that fills and
        ''' reads it. With AnonymousType:=True and no XmlRoot, an instance serialized on its own
        ''' gets a root element named PropertyStateQuestions, after the class. Because of
        ''' SerializableAttribute, the private field names are also part of the serialized form,
        ''' since that serialization records fields by name. Renaming q1Field or any other field
        ''' breaks reading data written before the rename.
        ''' </summary>
        Private q1Field As String

        ''' <summary>
        ''' No initializer or constructor in this file assigns any field, so every field starts as
        ''' Nothing. A new instance therefore serializes to an empty element with no children until
        ''' some property is set.
        ''' </summary>
        Private q2Field As String

        Private q3Field As String

        ''' <summary>
        ''' Every field holds a String reference only. Numbers, dates or flags kept in any of them
        ''' are text, and callers parse and format them themselves. XmlSerializer writes them as
        ''' plain string content with no conversion.
        ''' </summary>
        Private q4Field As String

        Private q5Field As String

        Private q6Field As String

        Private q7Field As String

        ''' <summary>
        ''' No field access takes a lock. Reading or writing a single String reference is atomic in
        ''' .NET, but a caller that updates several properties as a group gets no promise that a
        ''' reader on another thread sees them all at once.
        ''' </summary>
        Private q8Field As String

        Private q9Field As String

        ''' <summary>
        ''' When every property is set, XmlSerializer writes Qn as the nth child element, so Q10 is
        ''' the tenth. Properties left Nothing are skipped and later elements move up. With Q2
        ''' through Q9 all Nothing, Q10 becomes the second child, right after Q1.
        ''' </summary>
        Private q10Field As String

        Private q11Field As String

        Private q12Field As String

        Private q13Field As String

        Private q14Field As String

        ''' <summary>
        ''' Fields use a lower-case letter and a Field suffix, while properties are upper-case. The
        ''' XML element names and the member names that field-based serialization records therefore
        ''' never match, and each has to be kept stable on its own.
        ''' </summary>
        Private q15Field As String

        Private q16Field As String

        Private q17Field As String

        Private q18Field As String

        Private q19Field As String

        ''' <summary>
        ''' XML names are case-sensitive. A document that carries &lt;q20&gt; instead of &lt;Q20&gt;
        ''' does not bind to Q20 on read, and Q20 stays Nothing.
        ''' </summary>
        Private q20Field As String

        Private q21Field As String

        Private q22Field As String

        Private q23Field As String

        Private q24Field As String

        ''' <summary>
        ''' XmlSerializer skips any element it has no property for and reports it only through its
        ''' UnknownElement event. A document that contains a Q51 element therefore loses that value
        ''' on read, with no exception.
        ''' </summary>
        Private q25Field As String

        Private q26Field As String

        Private q27Field As String

        Private q28Field As String

        Private q29Field As String

        ''' <summary>
        ''' No member sets an explicit Order, so XmlSerializer matches incoming elements by name and
        ''' also accepts them in an order that differs from the declared one. It still writes them
        ''' in declared order.
        ''' </summary>
        Private q30Field As String

        Private q31Field As String

        Private q32Field As String

        Private q33Field As String

        Private q34Field As String

        ''' <summary>
        ''' Moving a field line inside the class changes nothing in the XML, because XmlSerializer
        ''' looks only at the properties. For field-based serialization, only the field names
        ''' matter.
        ''' </summary>
        Private q35Field As String

        Private q36Field As String

        Private q37Field As String

        Private q38Field As String

        Private q39Field As String

        ''' <summary>
        ''' Field-based serializers copy all hundred fields, including those that are Nothing.
        ''' XmlSerializer instead leaves out every property that is Nothing. The two forms of the
        ''' same instance therefore differ in how many entries they carry.
        ''' </summary>
        Private q40Field As String

        Private q41Field As String

        Private q42Field As String

        Private q43Field As String

        Private q44Field As String

        ''' <summary>
        ''' Each field takes one reference slot whether it is used or not, so an instance always
        ''' carries one hundred slots even when only a few values are set.
        ''' </summary>
        Private q45Field As String

        Private q46Field As String

        Private q47Field As String

        Private q48Field As String

        Private q49Field As String

        ''' <summary>
        ''' Q50 closes the Q run. The count of fifty comes only from the declared members, not from
        ''' an array or a constant. A further entry needs both a field and a public property,
        ''' because XmlSerializer writes public properties only and never a bare private field.
        ''' </summary>
        Private q50Field As String

        ''' <summary>
        ''' The V fields come after all fifty Q fields rather than alternating with them.
        ''' XmlSerializer writes elements in the order the properties are declared, so the XML
        ''' carries Q1 through Q50 first and then V1 through V50.
        ''' </summary>
        Private v1Field As String

        ''' <summary>
        ''' With all hundred values set, the fifty Q elements come first, V1 is the 51st child and
        ''' V2 is the 52nd. Each Q left Nothing moves both up by one.
        ''' </summary>
        Private v2Field As String

        Private v3Field As String

        Private v4Field As String

        Private v5Field As String

        Private v6Field As String

        Private v7Field As String

        Private v8Field As String

        Private v9Field As String

        ''' <summary>
        ''' The V fields have the same type, default and serialization rules as the Q fields. They
        ''' differ only in the letter of their names and their place after the Q run.
        ''' </summary>
        Private v10Field As String

        Private v11Field As String

        Private v12Field As String

        Private v13Field As String

        Private v14Field As String

        Private v15Field As String

        Private v16Field As String

        Private v17Field As String

        Private v18Field As String

        Private v19Field As String

        ''' <summary>
        ''' A MemberwiseClone of an instance copies all hundred references. Because strings are
        ''' immutable, the copy and the original can then be changed independently through their
        ''' setters.
        ''' </summary>
        Private v20Field As String

        Private v21Field As String

        Private v22Field As String

        Private v23Field As String

        Private v24Field As String

        Private v25Field As String

        Private v26Field As String

        Private v27Field As String

        Private v28Field As String

        Private v29Field As String

        ''' <summary>
        ''' This file declares no Equals or GetHashCode override. Two instances holding identical
        ''' values are therefore unequal under default comparison, and code that compares them must
        ''' check the properties one by one.
        ''' </summary>
        Private v30Field As String

        Private v31Field As String

        Private v32Field As String

        Private v33Field As String

        Private v34Field As String

        Private v35Field As String

        Private v36Field As String

        Private v37Field As String

        Private v38Field As String

        Private v39Field As String

        ''' <summary>
        ''' SerializableAttribute plays no part in XmlSerializer. XmlSerializer needs only public
        ''' read-write properties and an accessible parameterless constructor, and this file
        ''' declares no constructor at all.
        ''' </summary>
        Private v40Field As String

        Private v41Field As String

        Private v42Field As String

        Private v43Field As String

        Private v44Field As String

        Private v45Field As String

        Private v46Field As String

        Private v47Field As String

        Private v48Field As String

        Private v49Field As String

        ''' <summary>
        ''' v50Field backs the last property in declaration order. With every value set, V50 is
        ''' therefore the hundredth and final child element.
        ''' </summary>
        Private v50Field As String

        '''<remarks/>
        Public Property Q1() As String
            Get
                ' No XmlElement attributes are used, so each element is named after its property,
                ' for example <Q1> or <V1>. Renaming a property renames its element. A document
                ' written under the old name then leaves the renamed property Nothing on read,
                ' with no error.
                Return Me.q1Field
            End Get
            Set
                ' The setter stores the value as given, with no trimming, length limit or check,
                ' and every other Q and V setter does the same. A property left Nothing writes no
                ' element at all. An empty string writes an empty element and reads back as an
                ' empty string, so Nothing and "" stay distinct across a round trip.
                Me.q1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q2() As String
            Get
                ' The getter returns the stored reference itself. String is immutable, so a caller
                ' cannot change the stored value through the returned object and must call the
                ' setter instead.
                Return Me.q2Field
            End Get
            Set
                ' Assigning Nothing clears the value, and the next XML write leaves out the
                ' element entirely. A field-based copy still carries it as a null entry.
                Me.q2Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q3() As String
            Get
                Return Me.q3Field
            End Get
            Set
                Me.q3Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q4() As String
            Get
                Return Me.q4Field
            End Get
            Set
                Me.q4Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q5() As String
            Get
                Return Me.q5Field
            End Get
            Set
                Me.q5Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q6() As String
            Get
                Return Me.q6Field
            End Get
            Set
                Me.q6Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q7() As String
            Get
                ' In Visual Basic, comparing a String that is Nothing with "" using = gives True.
                ' A test such as Q7 = "" therefore cannot tell an unset value from an empty one,
                ' but Q7 Is Nothing can.
                Return Me.q7Field
            End Get
            Set
                Me.q7Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q8() As String
            Get
                Return Me.q8Field
            End Get
            Set
                Me.q8Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q9() As String
            Get
                Return Me.q9Field
            End Get
            Set
                Me.q9Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q10() As String
            Get
                ' Calling .Length on an unset value throws NullReferenceException. Len(Q10)
                ' returns 0 for Nothing, so callers should either check Is Nothing first or use
                ' Len.
                Return Me.q10Field
            End Get
            Set
                Me.q10Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q11() As String
            Get
                Return Me.q11Field
            End Get
            Set
                Me.q11Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q12() As String
            Get
                Return Me.q12Field
            End Get
            Set
                ' Deserialization assigns every value it reads through its setter. Any code added
                ' to this setter or another would run for each value read from XML as well as for
                ' each value set by callers.
                Me.q12Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q13() As String
            Get
                Return Me.q13Field
            End Get
            Set
                Me.q13Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q14() As String
            Get
                Return Me.q14Field
            End Get
            Set
                Me.q14Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q15() As String
            Get
                Return Me.q15Field
            End Get
            Set
                Me.q15Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q16() As String
            Get
                Return Me.q16Field
            End Get
            Set
                ' On read, XmlSerializer first builds the object and then sets only the properties
                ' whose elements appear. Any property with no element keeps the field's initial
                ' Nothing rather than an empty string.
                Me.q16Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q17() As String
            Get
                Return Me.q17Field
            End Get
            Set
                Me.q17Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q18() As String
            Get
                Return Me.q18Field
            End Get
            Set
                Me.q18Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q19() As String
            Get
                Return Me.q19Field
            End Get
            Set
                Me.q19Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q20() As String
            Get
                Return Me.q20Field
            End Get
            Set
                Me.q20Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q21() As String
            Get
                ' The class-level DebuggerStepThroughAttribute makes the debugger's Step Into pass
                ' over this getter and every other accessor, so stepping from a caller does not
                ' enter them.
                Return Me.q21Field
            End Get
            Set
                Me.q21Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q22() As String
            Get
                Return Me.q22Field
            End Get
            Set
                Me.q22Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q23() As String
            Get
                Return Me.q23Field
            End Get
            Set
                Me.q23Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q24() As String
            Get
                Return Me.q24Field
            End Get
            Set
                Me.q24Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q25() As String
            Get
                Return Me.q25Field
            End Get
            Set
                ' The XML writer escapes characters such as < and & in a value, and the reader
                ' restores them. A value can therefore hold text that looks like markup without
                ' breaking the document.
                Me.q25Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q26() As String
            Get
                Return Me.q26Field
            End Get
            Set
                Me.q26Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q27() As String
            Get
                Return Me.q27Field
            End Get
            Set
                Me.q27Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q28() As String
            Get
                Return Me.q28Field
            End Get
            Set
                Me.q28Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q29() As String
            Get
                Return Me.q29Field
            End Get
            Set
                Me.q29Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q30() As String
            Get
                Return Me.q30Field
            End Get
            Set
                ' The setter accepts characters that XML 1.0 forbids, such as most control
                ' characters below U+0020. A writer that checks characters, as one made by
                ' XmlWriter.Create does by default, then throws when the instance is serialized.
                Me.q30Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q31() As String
            Get
                Return Me.q31Field
            End Get
            Set
                Me.q31Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q32() As String
            Get
                Return Me.q32Field
            End Get
            Set
                Me.q32Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q33() As String
            Get
                Return Me.q33Field
            End Get
            Set
                Me.q33Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q34() As String
            Get
                Return Me.q34Field
            End Get
            Set
                Me.q34Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q35() As String
            Get
                ' Code that reaches these members by reflection with built names such as "Q" & n
                ' depends on the exact names Q1 to Q50 and V1 to V50. After a rename, GetProperty
                ' returns Nothing for the old name.
                Return Me.q35Field
            End Get
            Set
                Me.q35Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q36() As String
            Get
                Return Me.q36Field
            End Get
            Set
                Me.q36Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q37() As String
            Get
                Return Me.q37Field
            End Get
            Set
                Me.q37Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q38() As String
            Get
                Return Me.q38Field
            End Get
            Set
                Me.q38Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q39() As String
            Get
                Return Me.q39Field
            End Get
            Set
                Me.q39Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q40() As String
            Get
                Return Me.q40Field
            End Get
            Set
                ' Neither this setter nor any other raises a change notification. Anything bound
                ' to these properties does not refresh on its own when a value changes.
                Me.q40Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q41() As String
            Get
                Return Me.q41Field
            End Get
            Set
                Me.q41Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q42() As String
            Get
                Return Me.q42Field
            End Get
            Set
                Me.q42Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q43() As String
            Get
                Return Me.q43Field
            End Get
            Set
                Me.q43Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q44() As String
            Get
                Return Me.q44Field
            End Get
            Set
                Me.q44Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q45() As String
            Get
                Return Me.q45Field
            End Get
            Set
                ' Each set replaces the previous value with no history kept. Of two assignments in
                ' a row, only the second survives.
                Me.q45Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q46() As String
            Get
                Return Me.q46Field
            End Get
            Set
                Me.q46Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q47() As String
            Get
                Return Me.q47Field
            End Get
            Set
                Me.q47Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q48() As String
            Get
                Return Me.q48Field
            End Get
            Set
                Me.q48Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q49() As String
            Get
                Return Me.q49Field
            End Get
            Set
                Me.q49Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property Q50() As String
            Get
                Return Me.q50Field
            End Get
            Set
                Me.q50Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V1() As String
            Get
                ' V1 is the 51st child element when all fifty Q values are present. With only Q1
                ' through Q5 set, it becomes the sixth.
                Return Me.v1Field
            End Get
            Set
                Me.v1Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V2() As String
            Get
                Return Me.v2Field
            End Get
            Set
                Me.v2Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V3() As String
            Get
                Return Me.v3Field
            End Get
            Set
                Me.v3Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V4() As String
            Get
                Return Me.v4Field
            End Get
            Set
                Me.v4Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V5() As String
            Get
                Return Me.v5Field
            End Get
            Set
                Me.v5Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V6() As String
            Get
                Return Me.v6Field
            End Get
            Set
                Me.v6Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V7() As String
            Get
                Return Me.v7Field
            End Get
            Set
                Me.v7Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V8() As String
            Get
                Return Me.v8Field
            End Get
            Set
                Me.v8Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V9() As String
            Get
                Return Me.v9Field
            End Get
            Set
                Me.v9Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V10() As String
            Get
                Return Me.v10Field
            End Get
            Set
                Me.v10Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V11() As String
            Get
                Return Me.v11Field
            End Get
            Set
                Me.v11Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V12() As String
            Get
                Return Me.v12Field
            End Get
            Set
                ' The setter stores the reference it is given. Assigning the same String to
                ' several properties shares one immutable object, so changing one property later
                ' leaves the others unchanged.
                Me.v12Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V13() As String
            Get
                Return Me.v13Field
            End Get
            Set
                Me.v13Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V14() As String
            Get
                Return Me.v14Field
            End Get
            Set
                Me.v14Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V15() As String
            Get
                Return Me.v15Field
            End Get
            Set
                Me.v15Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V16() As String
            Get
                Return Me.v16Field
            End Get
            Set
                Me.v16Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V17() As String
            Get
                Return Me.v17Field
            End Get
            Set
                Me.v17Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V18() As String
            Get
                Return Me.v18Field
            End Get
            Set
                Me.v18Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V19() As String
            Get
                Return Me.v19Field
            End Get
            Set
                Me.v19Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V20() As String
            Get
                Return Me.v20Field
            End Get
            Set
                Me.v20Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V21() As String
            Get
                Return Me.v21Field
            End Get
            Set
                Me.v21Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V22() As String
            Get
                Return Me.v22Field
            End Get
            Set
                Me.v22Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V23() As String
            Get
                Return Me.v23Field
            End Get
            Set
                Me.v23Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V24() As String
            Get
                Return Me.v24Field
            End Get
            Set
                Me.v24Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V25() As String
            Get
                Return Me.v25Field
            End Get
            Set
                Me.v25Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V26() As String
            Get
                Return Me.v26Field
            End Get
            Set
                Me.v26Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V27() As String
            Get
                Return Me.v27Field
            End Get
            Set
                Me.v27Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V28() As String
            Get
                Return Me.v28Field
            End Get
            Set
                ' A value set here stays exactly as given through an XML round trip. The exception
                ' is content made only of whitespace, since XML readers may treat it as
                ' insignificant unless spacing is preserved.
                Me.v28Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V29() As String
            Get
                Return Me.v29Field
            End Get
            Set
                Me.v29Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V30() As String
            Get
                Return Me.v30Field
            End Get
            Set
                Me.v30Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V31() As String
            Get
                Return Me.v31Field
            End Get
            Set
                Me.v31Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V32() As String
            Get
                Return Me.v32Field
            End Get
            Set
                Me.v32Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V33() As String
            Get
                Return Me.v33Field
            End Get
            Set
                Me.v33Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V34() As String
            Get
                Return Me.v34Field
            End Get
            Set
                Me.v34Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V35() As String
            Get
                Return Me.v35Field
            End Get
            Set
                Me.v35Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V36() As String
            Get
                Return Me.v36Field
            End Get
            Set
                Me.v36Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V37() As String
            Get
                Return Me.v37Field
            End Get
            Set
                Me.v37Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V38() As String
            Get
                Return Me.v38Field
            End Get
            Set
                Me.v38Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V39() As String
            Get
                Return Me.v39Field
            End Get
            Set
                Me.v39Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V40() As String
            Get
                Return Me.v40Field
            End Get
            Set
                Me.v40Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V41() As String
            Get
                Return Me.v41Field
            End Get
            Set
                Me.v41Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V42() As String
            Get
                Return Me.v42Field
            End Get
            Set
                Me.v42Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V43() As String
            Get
                Return Me.v43Field
            End Get
            Set
                Me.v43Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V44() As String
            Get
                Return Me.v44Field
            End Get
            Set
                Me.v44Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V45() As String
            Get
                Return Me.v45Field
            End Get
            Set
                Me.v45Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V46() As String
            Get
                Return Me.v46Field
            End Get
            Set
                Me.v46Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V47() As String
            Get
                Return Me.v47Field
            End Get
            Set
                Me.v47Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V48() As String
            Get
                Return Me.v48Field
            End Get
            Set
                Me.v48Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V49() As String
            Get
                Return Me.v49Field
            End Get
            Set
                Me.v49Field = value
            End Set
        End Property

        '''<remarks/>
        Public Property V50() As String
            Get
                ' V50 returns Nothing until something sets it or a read document contains a V50
                ' element.
                Return Me.v50Field
            End Get
            Set
                Me.v50Field = value
            End Set
        End Property
    End Class

End Namespace
