' Carries one XML element with fifty Q and fifty V string children plus an optional Error child,
' each mapped by XmlSerializer through a public property whose name is the element name. Every
' property is a bare get and set over its own private field, with no validation, conversion or
' link to any other property. Unlike Data, the class declares no XmlRoot attribute, and
' AnonymousType keeps it from being emitted as a named schema type. Elements absent from the input
' leave their properties Nothing, and elements the class has no property for, such as a Q51, are
' skipped by XmlSerializer rather than causing a failure.
Imports System.Xml.Serialization

Namespace Model.Response
<System.CodeDom.Compiler.GeneratedCodeAttribute("xsd", "4.6.1055.0"),
 System.SerializableAttribute(),
 System.Diagnostics.DebuggerStepThroughAttribute(),
 System.ComponentModel.DesignerCategoryAttribute("code"),
 XmlTypeAttribute(AnonymousType:=True)>
Partial Public Class RequestStateQuestions

    ''' <summary>
    ''' Backing field for Q1; like every field here it starts as Nothing, and under the Serializable
    ''' attribute it is this private field, not the property, that runtime binary serialization
    ''' records, so renaming a field changes that form but not the XML.
    ''' </summary>
    Private q1Field As String

    ''' <summary>
    ''' Each qNField is touched only by the QN property with the same number, e.g. q2Field only by
    ''' Q2; adding or renumbering a member means keeping that one-to-one link by hand, since nothing
    ''' else in the class checks it.
    ''' </summary>
    Private q2Field As String

    Private q3Field As String

    Private q4Field As String

    Private q5Field As String

    Private q6Field As String

    Private q7Field As String

    Private q8Field As String

    Private q9Field As String

    Private q10Field As String

    Private q11Field As String

    Private q12Field As String

    Private q13Field As String

    Private q14Field As String

    Private q15Field As String

    Private q16Field As String

    Private q17Field As String

    Private q18Field As String

    Private q19Field As String

    Private q20Field As String

    Private q21Field As String

    Private q22Field As String

    Private q23Field As String

    Private q24Field As String

    Private q25Field As String

    Private q26Field As String

    Private q27Field As String

    ''' <summary>
    ''' None of these fields is Shared, so each instance holds its own 101 values: fifty Q strings,
    ''' fifty V strings and one Error; two deserialized instances never see each other's values.
    ''' </summary>
    Private q28Field As String

    Private q29Field As String

    Private q30Field As String

    Private q31Field As String

    Private q32Field As String

    Private q33Field As String

    Private q34Field As String

    Private q35Field As String

    Private q36Field As String

    Private q37Field As String

    Private q38Field As String

    Private q39Field As String

    Private q40Field As String

    Private q41Field As String

    Private q42Field As String

    Private q43Field As String

    Private q44Field As String

    Private q45Field As String

    Private q46Field As String

    Private q47Field As String

    Private q48Field As String

    Private q49Field As String

    ''' <summary>
    ''' q50Field ends the Q block; numbering runs 1 to 50 with no gap and no Q0, so supporting a Q51
    ''' would need a new field and property pair written the same way.
    ''' </summary>
    Private q50Field As String

    ''' <summary>
    ''' The V fields are a second block of fifty strings numbered like the Q block, yet nothing in
    ''' the class relates Vn to Qn; any pairing between them lives outside these accessors.
    ''' </summary>
    Private v1Field As String

    Private v2Field As String

    Private v3Field As String

    Private v4Field As String

    Private v5Field As String

    Private v6Field As String

    Private v7Field As String

    Private v8Field As String

    Private v9Field As String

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

    Private v20Field As String

    Private v21Field As String

    Private v22Field As String

    Private v23Field As String

    Private v24Field As String

    Private v25Field As String

    Private v26Field As String

    Private v27Field As String

    Private v28Field As String

    ''' <summary>
    ''' Field names start lowercase and end in Field while properties are capitalised; only the
    ''' property names reach the XML, so the casing of these private names has no effect on element
    ''' names.
    ''' </summary>
    Private v29Field As String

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

    Private v50Field As String

    ''' <summary>
    ''' errorField is the only field not typed String; it stays Nothing unless the XML carries an
    ''' Error element.
    ''' </summary>
    Private errorField As [Error]

    ''' <summary>
    ''' XmlSerializer binds the element Q1 to this property by its exact, case-sensitive name, so an
    ''' element spelled q1 would leave it Nothing; renaming the property changes the element it
    ''' expects unless an XmlElement attribute keeps the old name.
    ''' </summary>
    Public Property Q1() As String
        Get
            ' Returns the stored value unchanged: Nothing when the Q1 element was absent, an empty
            ' string when it was present but empty, so telling absent from blank needs a test for
            ' Nothing, not only String.IsNullOrEmpty.
            Return Me.q1Field
        End Get
        Set(value As String)
            ' Assigning Nothing here makes the serializer omit Q1 on the next write, while
            ' assigning an empty string writes an empty Q1 element, so the absent versus blank
            ' distinction survives a round trip.
            Me.q1Field = value
        End Set
    End Property

    Public Property Q2() As String
        Get
            Return Me.q2Field
        End Get
        Set(value As String)
            Me.q2Field = value
        End Set
    End Property

    Public Property Q3() As String
        Get
            Return Me.q3Field
        End Get
        Set(value As String)
            Me.q3Field = value
        End Set
    End Property

    Public Property Q4() As String
        Get
            Return Me.q4Field
        End Get
        Set(value As String)
            Me.q4Field = value
        End Set
    End Property

    Public Property Q5() As String
        Get
            Return Me.q5Field
        End Get
        Set(value As String)
            ' Pass plain text here, e.g. "a<b": the XML writer escapes it to a&lt;b and reading
            ' restores "a<b", so escaping it beforehand would double the escaping to a&amp;lt;b.
            Me.q5Field = value
        End Set
    End Property

    Public Property Q6() As String
        Get
            Return Me.q6Field
        End Get
        Set(value As String)
            Me.q6Field = value
        End Set
    End Property

    Public Property Q7() As String
        Get
            ' Content arrives only as text: a Q7 element holding 12 gives the string "12", never
            ' the number 12, so any arithmetic or comparison on Q7 needs the caller's own parsing
            ' and handling of non-numeric text.
            Return Me.q7Field
        End Get
        Set(value As String)
            Me.q7Field = value
        End Set
    End Property

    Public Property Q8() As String
        Get
            Return Me.q8Field
        End Get
        Set(value As String)
            Me.q8Field = value
        End Set
    End Property

    Public Property Q9() As String
        Get
            Return Me.q9Field
        End Get
        Set(value As String)
            Me.q9Field = value
        End Set
    End Property

    Public Property Q10() As String
        Get
            Return Me.q10Field
        End Get
        Set(value As String)
            Me.q10Field = value
        End Set
    End Property

    Public Property Q11() As String
        Get
            Return Me.q11Field
        End Get
        Set(value As String)
            Me.q11Field = value
        End Set
    End Property

    ''' <summary>
    ''' The public setter lets any caller overwrite a value read from XML; the class keeps no flag
    ''' or copy of the original, so once Q12 is reassigned, the deserialized text is gone.
    ''' </summary>
    Public Property Q12() As String
        Get
            Return Me.q12Field
        End Get
        Set(value As String)
            Me.q12Field = value
        End Set
    End Property

    Public Property Q13() As String
        Get
            Return Me.q13Field
        End Get
        Set(value As String)
            Me.q13Field = value
        End Set
    End Property

    Public Property Q14() As String
        Get
            Return Me.q14Field
        End Get
        Set(value As String)
            Me.q14Field = value
        End Set
    End Property

    Public Property Q15() As String
        Get
            ' The getter runs each time Q15 is read, including once per serialization pass, and
            ' since it only returns the field it has no side effects that serializing twice could
            ' repeat.
            Return Me.q15Field
        End Get
        Set(value As String)
            Me.q15Field = value
        End Set
    End Property

    Public Property Q16() As String
        Get
            Return Me.q16Field
        End Get
        Set(value As String)
            Me.q16Field = value
        End Set
    End Property

    Public Property Q17() As String
        Get
            Return Me.q17Field
        End Get
        Set(value As String)
            Me.q17Field = value
        End Set
    End Property

    Public Property Q18() As String
        Get
            Return Me.q18Field
        End Get
        Set(value As String)
            Me.q18Field = value
        End Set
    End Property

    Public Property Q19() As String
        Get
            Return Me.q19Field
        End Get
        Set(value As String)
            Me.q19Field = value
        End Set
    End Property

    ''' <summary>
    ''' DebuggerStepThrough on the class makes the debugger pass over this and every other accessor
    ''' here rather than entering it when stepping through code that reads Q20.
    ''' </summary>
    Public Property Q20() As String
        Get
            Return Me.q20Field
        End Get
        Set(value As String)
            Me.q20Field = value
        End Set
    End Property

    Public Property Q21() As String
        Get
            Return Me.q21Field
        End Get
        Set(value As String)
            Me.q21Field = value
        End Set
    End Property

    Public Property Q22() As String
        Get
            Return Me.q22Field
        End Get
        Set(value As String)
            Me.q22Field = value
        End Set
    End Property

    Public Property Q23() As String
        Get
            Return Me.q23Field
        End Get
        Set(value As String)
            Me.q23Field = value
        End Set
    End Property

    Public Property Q24() As String
        Get
            Return Me.q24Field
        End Get
        Set(value As String)
            Me.q24Field = value
        End Set
    End Property

    Public Property Q25() As String
        Get
            ' Round trip example: with Q24 = "x" and Q25 = Nothing, serializing writes a Q24
            ' element holding x and no Q25 element, and reading that XML back restores Q24 as "x"
            ' and Q25 as Nothing.
            Return Me.q25Field
        End Get
        Set(value As String)
            Me.q25Field = value
        End Set
    End Property

    Public Property Q26() As String
        Get
            Return Me.q26Field
        End Get
        Set(value As String)
            Me.q26Field = value
        End Set
    End Property

    Public Property Q27() As String
        Get
            Return Me.q27Field
        End Get
        Set(value As String)
            Me.q27Field = value
        End Set
    End Property

    Public Property Q28() As String
        Get
            Return Me.q28Field
        End Get
        Set(value As String)
            Me.q28Field = value
        End Set
    End Property

    Public Property Q29() As String
        Get
            Return Me.q29Field
        End Get
        Set(value As String)
            Me.q29Field = value
        End Set
    End Property

    Public Property Q30() As String
        Get
            Return Me.q30Field
        End Get
        Set(value As String)
            Me.q30Field = value
        End Set
    End Property

    Public Property Q31() As String
        Get
            Return Me.q31Field
        End Get
        Set(value As String)
            Me.q31Field = value
        End Set
    End Property

    Public Property Q32() As String
        Get
            Return Me.q32Field
        End Get
        Set(value As String)
            Me.q32Field = value
        End Set
    End Property

    ''' <summary>
    ''' Because no setter reads another property, the serializer or a caller may assign Q33 before
    ''' or after its neighbours, or not at all, and the final state is the same.
    ''' </summary>
    Public Property Q33() As String
        Get
            Return Me.q33Field
        End Get
        Set(value As String)
            Me.q33Field = value
        End Set
    End Property

    Public Property Q34() As String
        Get
            Return Me.q34Field
        End Get
        Set(value As String)
            Me.q34Field = value
        End Set
    End Property

    Public Property Q35() As String
        Get
            Return Me.q35Field
        End Get
        Set(value As String)
            Me.q35Field = value
        End Set
    End Property

    Public Property Q36() As String
        Get
            Return Me.q36Field
        End Get
        Set(value As String)
            Me.q36Field = value
        End Set
    End Property

    Public Property Q37() As String
        Get
            Return Me.q37Field
        End Get
        Set(value As String)
            Me.q37Field = value
        End Set
    End Property

    Public Property Q38() As String
        Get
            Return Me.q38Field
        End Get
        Set(value As String)
            Me.q38Field = value
        End Set
    End Property

    Public Property Q39() As String
        Get
            Return Me.q39Field
        End Get
        Set(value As String)
            Me.q39Field = value
        End Set
    End Property

    ''' <summary>
    ''' Like every property in the class, Q40 has no XmlElement attribute, so its element name and
    ''' optionality come from serializer defaults.
    ''' </summary>
    Public Property Q40() As String
        Get
            Return Me.q40Field
        End Get
        Set(value As String)
            Me.q40Field = value
        End Set
    End Property

    Public Property Q41() As String
        Get
            Return Me.q41Field
        End Get
        Set(value As String)
            Me.q41Field = value
        End Set
    End Property

    Public Property Q42() As String
        Get
            Return Me.q42Field
        End Get
        Set(value As String)
            Me.q42Field = value
        End Set
    End Property

    Public Property Q43() As String
        Get
            Return Me.q43Field
        End Get
        Set(value As String)
            Me.q43Field = value
        End Set
    End Property

    Public Property Q44() As String
        Get
            Return Me.q44Field
        End Get
        Set(value As String)
            Me.q44Field = value
        End Set
    End Property

    Public Property Q45() As String
        Get
            Return Me.q45Field
        End Get
        Set(value As String)
            ' Neither accessor limits length, so any size rule on Q45 has to be checked by the
            ' code that assigns or consumes it.
            Me.q45Field = value
        End Set
    End Property

    Public Property Q46() As String
        Get
            Return Me.q46Field
        End Get
        Set(value As String)
            Me.q46Field = value
        End Set
    End Property

    Public Property Q47() As String
        Get
            Return Me.q47Field
        End Get
        Set(value As String)
            Me.q47Field = value
        End Set
    End Property

    Public Property Q48() As String
        Get
            Return Me.q48Field
        End Get
        Set(value As String)
            Me.q48Field = value
        End Set
    End Property

    Public Property Q49() As String
        Get
            Return Me.q49Field
        End Get
        Set(value As String)
            Me.q49Field = value
        End Set
    End Property

    Public Property Q50() As String
        Get
            Return Me.q50Field
        End Get
        Set(value As String)
            ' Q50 is the last Q setter; it follows the same omit-on-Nothing and empty-element
            ' rules as Q1, and nothing in the class requires Q50 to be filled only when lower Q
            ' properties are.
            Me.q50Field = value
        End Set
    End Property

    ''' <summary>
    ''' V1 begins the V properties, which the serializer maps exactly like the Q ones: element name
    ''' V1, String content, Nothing when absent.
    ''' </summary>
    Public Property V1() As String
        Get
            Return Me.v1Field
        End Get
        Set(value As String)
            Me.v1Field = value
        End Set
    End Property

    Public Property V2() As String
        Get
            Return Me.v2Field
        End Get
        Set(value As String)
            Me.v2Field = value
        End Set
    End Property

    Public Property V3() As String
        Get
            Return Me.v3Field
        End Get
        Set(value As String)
            Me.v3Field = value
        End Set
    End Property

    Public Property V4() As String
        Get
            Return Me.v4Field
        End Get
        Set(value As String)
            Me.v4Field = value
        End Set
    End Property

    Public Property V5() As String
        Get
            Return Me.v5Field
        End Get
        Set(value As String)
            Me.v5Field = value
        End Set
    End Property

    Public Property V6() As String
        Get
            Return Me.v6Field
        End Get
        Set(value As String)
            Me.v6Field = value
        End Set
    End Property

    Public Property V7() As String
        Get
            Return Me.v7Field
        End Get
        Set(value As String)
            Me.v7Field = value
        End Set
    End Property

    Public Property V8() As String
        Get
            Return Me.v8Field
        End Get
        Set(value As String)
            Me.v8Field = value
        End Set
    End Property

    Public Property V9() As String
        Get
            Return Me.v9Field
        End Get
        Set(value As String)
            Me.v9Field = value
        End Set
    End Property

    Public Property V10() As String
        Get
            Return Me.v10Field
        End Get
        Set(value As String)
            ' Both get and set must stay public for XmlSerializer to handle V10; with the setter
            ' removed or made private, the serializer would skip V10 on both read and write.
            Me.v10Field = value
        End Set
    End Property

    Public Property V11() As String
        Get
            Return Me.v11Field
        End Get
        Set(value As String)
            Me.v11Field = value
        End Set
    End Property

    Public Property V12() As String
        Get
            Return Me.v12Field
        End Get
        Set(value As String)
            Me.v12Field = value
        End Set
    End Property

    Public Property V13() As String
        Get
            Return Me.v13Field
        End Get
        Set(value As String)
            Me.v13Field = value
        End Set
    End Property

    Public Property V14() As String
        Get
            Return Me.v14Field
        End Get
        Set(value As String)
            Me.v14Field = value
        End Set
    End Property

    Public Property V15() As String
        Get
            Return Me.v15Field
        End Get
        Set(value As String)
            Me.v15Field = value
        End Set
    End Property

    Public Property V16() As String
        Get
            Return Me.v16Field
        End Get
        Set(value As String)
            Me.v16Field = value
        End Set
    End Property

    Public Property V17() As String
        Get
            Return Me.v17Field
        End Get
        Set(value As String)
            Me.v17Field = value
        End Set
    End Property

    Public Property V18() As String
        Get
            Return Me.v18Field
        End Get
        Set(value As String)
            Me.v18Field = value
        End Set
    End Property

    Public Property V19() As String
        Get
            Return Me.v19Field
        End Get
        Set(value As String)
            Me.v19Field = value
        End Set
    End Property

    Public Property V20() As String
        Get
            Return Me.v20Field
        End Get
        Set(value As String)
            Me.v20Field = value
        End Set
    End Property

    Public Property V21() As String
        Get
            Return Me.v21Field
        End Get
        Set(value As String)
            Me.v21Field = value
        End Set
    End Property

    Public Property V22() As String
        Get
            Return Me.v22Field
        End Get
        Set(value As String)
            Me.v22Field = value
        End Set
    End Property

    Public Property V23() As String
        Get
            Return Me.v23Field
        End Get
        Set(value As String)
            Me.v23Field = value
        End Set
    End Property

    Public Property V24() As String
        Get
            Return Me.v24Field
        End Get
        Set(value As String)
            Me.v24Field = value
        End Set
    End Property

    Public Property V25() As String
        Get
            Return Me.v25Field
        End Get
        Set(value As String)
            ' Whitespace is part of the value this setter stores: " 7 " and "7" stay different
            ' strings here, and any trimming or normalising for V25 has to happen in the caller.
            Me.v25Field = value
        End Set
    End Property

    Public Property V26() As String
        Get
            Return Me.v26Field
        End Get
        Set(value As String)
            Me.v26Field = value
        End Set
    End Property

    Public Property V27() As String
        Get
            Return Me.v27Field
        End Get
        Set(value As String)
            Me.v27Field = value
        End Set
    End Property

    Public Property V28() As String
        Get
            Return Me.v28Field
        End Get
        Set(value As String)
            Me.v28Field = value
        End Set
    End Property

    Public Property V29() As String
        Get
            Return Me.v29Field
        End Get
        Set(value As String)
            Me.v29Field = value
        End Set
    End Property

    Public Property V30() As String
        Get
            Return Me.v30Field
        End Get
        Set(value As String)
            Me.v30Field = value
        End Set
    End Property

    Public Property V31() As String
        Get
            Return Me.v31Field
        End Get
        Set(value As String)
            Me.v31Field = value
        End Set
    End Property

    Public Property V32() As String
        Get
            Return Me.v32Field
        End Get
        Set(value As String)
            Me.v32Field = value
        End Set
    End Property

    Public Property V33() As String
        Get
            Return Me.v33Field
        End Get
        Set(value As String)
            Me.v33Field = value
        End Set
    End Property

    Public Property V34() As String
        Get
            Return Me.v34Field
        End Get
        Set(value As String)
            Me.v34Field = value
        End Set
    End Property

    Public Property V35() As String
        Get
            Return Me.v35Field
        End Get
        Set(value As String)
            Me.v35Field = value
        End Set
    End Property

    Public Property V36() As String
        Get
            Return Me.v36Field
        End Get
        Set(value As String)
            Me.v36Field = value
        End Set
    End Property

    Public Property V37() As String
        Get
            Return Me.v37Field
        End Get
        Set(value As String)
            Me.v37Field = value
        End Set
    End Property

    Public Property V38() As String
        Get
            Return Me.v38Field
        End Get
        Set(value As String)
            Me.v38Field = value
        End Set
    End Property

    Public Property V39() As String
        Get
            Return Me.v39Field
        End Get
        Set(value As String)
            Me.v39Field = value
        End Set
    End Property

    Public Property V40() As String
        Get
            ' Reading V40 only hands back the field, and this class declares no array or indexer
            ' over the V values, so collecting all fifty takes fifty separate property reads.
            Return Me.v40Field
        End Get
        Set(value As String)
            Me.v40Field = value
        End Set
    End Property

    Public Property V41() As String
        Get
            Return Me.v41Field
        End Get
        Set(value As String)
            Me.v41Field = value
        End Set
    End Property

    Public Property V42() As String
        Get
            Return Me.v42Field
        End Get
        Set(value As String)
            Me.v42Field = value
        End Set
    End Property

    Public Property V43() As String
        Get
            Return Me.v43Field
        End Get
        Set(value As String)
            Me.v43Field = value
        End Set
    End Property

    Public Property V44() As String
        Get
            Return Me.v44Field
        End Get
        Set(value As String)
            Me.v44Field = value
        End Set
    End Property

    Public Property V45() As String
        Get
            Return Me.v45Field
        End Get
        Set(value As String)
            ' Nothing in this setter checks V45 against Q45 or any other member; an instance whose
            ' V45 is filled while Q45 is Nothing deserializes and re-serializes without complaint.
            Me.v45Field = value
        End Set
    End Property

    Public Property V46() As String
        Get
            Return Me.v46Field
        End Get
        Set(value As String)
            Me.v46Field = value
        End Set
    End Property

    Public Property V47() As String
        Get
            Return Me.v47Field
        End Get
        Set(value As String)
            Me.v47Field = value
        End Set
    End Property

    Public Property V48() As String
        Get
            Return Me.v48Field
        End Get
        Set(value As String)
            Me.v48Field = value
        End Set
    End Property

    Public Property V49() As String
        Get
            Return Me.v49Field
        End Get
        Set(value As String)
            Me.v49Field = value
        End Set
    End Property

    Public Property V50() As String
        Get
            Return Me.v50Field
        End Get
        Set(value As String)
            ' Last string setter in the class; after it only Error remains, so every string this
            ' element can carry lands in one of the hundred Q and V fields above.
            Me.v50Field = value
        End Set
    End Property

    ''' <summary>
    ''' Square brackets escape Error, a Visual Basic keyword, in both the property name and its
    ''' type; the serializer still expects an element named Error, the same name Data uses for its
    ''' own child.
    ''' </summary>
    Public Property [Error]() As [Error]
        Get
            ' Callers should test this for Nothing before reading its members, since XML without
            ' an Error element leaves it unset.
            Return Me.errorField
        End Get
        Set(value As [Error])
            ' Assigning Nothing here removes the Error element from the next serialized output,
            ' the same omit rule that applies to the Q and V strings.
            Me.errorField = value
        End Set
    End Property
End Class

End Namespace
