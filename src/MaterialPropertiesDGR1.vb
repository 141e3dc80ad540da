''' <summary>
''' Each row type is nested in this module, so code that imports EngCalc can name it without the
''' module prefix. The number at the end of a type name is its column count, from one to eighteen. A
''' table uses the type whose count matches its width.
''' </summary>
Module MaterialPropertiesDGR1

    ''' <summary>
    ''' A one-column row for a list bound to a grid. The grid reads the public property, not the
    ''' private field.
    ''' </summary>
    Public Class MaterialProperties1
        ''' <summary>
        ''' The parameter is Object but the field is String, so this assignment compiles only under
        ''' Option Strict Off. It converts the value to text once, here, with Visual Basic's
        ''' late-bound conversion. A String argument is stored as given and Nothing stays Nothing. A
        ''' number or Boolean becomes its text form, for example True becomes "True". DBNull.Value,
        ''' or an object with no conversion to String, raises InvalidCastException before the row
        ''' exists.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object)
            ' Assigning an Object to a String field makes the compiler insert a runtime conversion
            ' that looks at the argument's actual type on every call. An Integer 7 becomes "7", so
            ' a leading zero as in "007" survives only if the caller passes text. A Double 1.0
            ' becomes "1", dropping the ".0", and a Double 2.50 becomes "2.5".
            Me.d_Field1 = Field1
        End Sub
        ''' <summary>
        ''' A grid bound to a list of these rows finds this column through the public property by
        ''' its name, Field1. Renaming the property breaks any column style whose mapping name is
        ''' "Field1".
        ''' </summary>
        Public Property Field1() As String
            Get
                ' The getter returns the stored reference with no default. A caller that calls
                ' Trim, Split or Length on the result must first handle Nothing;
                ' String.IsNullOrEmpty treats Nothing and "" alike.
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Because the parameter is String, a caller under Option Strict Off who writes
                ' row.Field1 = 12 has 12 turned into "12" at the call site, not here. The text is
                ' kept untouched, with no trimming or check, and no event is raised, so anything
                ' already showing the row sees the change only when it reads the property again.
                d_Field1 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds whatever the constructor or setter last stored, which may be Nothing. Every column
        ''' is text, so comparing two rows compares strings: ordinal order puts "10" before "9", and
        ''' "2.50" and "2.5" are unequal.
        ''' </summary>
        Private d_Field1 As String
    End Class
    ''' <summary>
    ''' A two-column row. Column order in the grid follows the column styles, not the order of the
    ''' properties in this class.
    ''' </summary>
    Public Class MaterialProperties2
        ''' <summary>
        ''' Arguments map to columns by position: the first becomes Field1, the second Field2. Both
        ''' are required, so pass Nothing or "" for a blank cell.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object)
            ' The conversions run in argument order, so d_Field1 is converted and stored before
            ' the second argument is looked at.
            Me.d_Field1 = Field1
            ' If this second conversion throws, d_Field1 has already been written, but the
            ' half-filled instance never reaches the caller, so a row with only its first column
            ' set cannot be observed.
            Me.d_Field2 = Field2
        End Sub
        ''' <summary>
        ''' Each property reads and writes only the field with its own suffix, so setting Field1
        ''' never changes Field2 and the two columns stay independent.
        ''' </summary>
        Public Property Field1() As String
            Get
                ' Returns exactly the text stored by the constructor or the last set. The getter
                ' never converts or formats again, so two reads in a row give the same reference.
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Assigning "" here blanks the cell without making it Nothing, so later code that
                ' tests Is Nothing treats a cleared cell and a cell built from Nothing
                ' differently.
                d_Field1 = value
            End Set
        End Property
        ''' <summary>
        ''' Declared after the property, which is legal because the order of members in a Visual
        ''' Basic class has no effect on their scope. The only constructor assigns it, so an
        ''' instance never exposes the field's default before the first argument is stored.
        ''' </summary>
        Private d_Field1 As String
        ''' <summary>
        ''' No rule ties Field2 to Field1: nothing checks that both are filled, both blank or
        ''' consistent with each other.
        ''' </summary>
        Public Property Field2() As String
            Get
                ' Returns Nothing when Nothing was passed to the constructor or setter; it never
                ' substitutes "".
                Return d_Field2
            End Get
            Set(ByVal value As String)
                ' Any String is accepted as is, including surrounding spaces, so " 5" and "5"
                ' remain different texts and compare unequal.
                d_Field2 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the converted second constructor argument, and after any set, whatever the Field2
        ''' setter last stored.
        ''' </summary>
        Private d_Field2 As String
    End Class
    ''' <summary>
    ''' A three-column row with the same conversion rules as the one-column type.
    ''' </summary>
    Public Class MaterialProperties3
        ''' <summary>
        ''' All three arguments are required and are converted to text in order. If the third one
        ''' cannot be converted, the exception is raised and no row is returned.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object)
            ' The class declares only a constructor with parameters, so Visual Basic supplies no
            ' parameterless one: New MaterialProperties3() does not compile, and every instance
            ' must receive all three values at once.
            Me.d_Field1 = Field1
            ' A Boolean False arrives here as "False" with a capital F. Boolean.Parse reads it
            ' back as False, but a case-sensitive comparison with "false" does not match.
            Me.d_Field2 = Field2
            ' Runs only if the first two conversions succeeded; the third value is always the last
            ' one stored.
            Me.d_Field3 = Field3
        End Sub
        ''' <summary>
        ''' The accessors do nothing beyond reading and writing d_Field1, so a value set here can be
        ''' read back unchanged through the same property at once.
        ''' </summary>
        Public Property Field1() As String
            Get
                ' Nothing here is computed from the other two columns; each getter reads only its
                ' own field.
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Changes the first column of this row only; the fields are instance members, not
                ' Shared, so other rows keep their own text.
                d_Field1 = value
            End Set
        End Property
        ''' <summary>
        ''' One copy per row, written by the constructor and by the Field1 setter only.
        ''' </summary>
        Private d_Field1 As String
        ''' <summary>
        ''' Follows the same plain storage pattern as Field1, with no validation on either side.
        ''' </summary>
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                ' A later set overwrites the constructor's value and keeps no record of the old
                ' text.
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        ''' <summary>
        ''' The third column, whose value was the last to be converted in the constructor.
        ''' </summary>
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                ' A caller assigning a Double here under Option Strict Off gets the same text form
                ' the constructor would have produced, because both conversions end in String.
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
    End Class
    ''' <summary>
    ''' A four-column row. It is the only type in this module whose constructor takes String instead
    ''' of Object.
    ''' </summary>
    Public Class MaterialProperties4
        ''' <summary>
        ''' Unlike every other row type here, these four parameters are typed String. Any conversion
        ''' to text therefore happens at the call, under the caller's Option Strict setting, rather
        ''' than inside this constructor. With Option Strict On in the caller, passing a number
        ''' directly does not compile.
        ''' </summary>
        Public Sub New(ByVal Field1 As String, ByVal Field2 As String, ByVal Field3 As String, ByVal Field4 As String)
            ' Each assignment here is a plain String reference copy with nothing to convert, so
            ' this constructor cannot raise InvalidCastException itself; any conversion failure
            ' happens while the caller's arguments are being evaluated.
            Me.d_Field1 = Field1
            ' Because the argument already arrives as text, "2.50" keeps its trailing zero here,
            ' whereas a Double 2.50 given to one of the Object-based constructors is stored as
            ' "2.5".
            Me.d_Field2 = Field2
            ' With Option Strict On in the calling code, passing DBNull.Value for this parameter
            ' does not compile, since DBNull has no implicit conversion to String.
            Me.d_Field3 = Field3
            ' The fourth and last assignment; after it every field of this row holds the caller's
            ' argument.
            Me.d_Field4 = Field4
        End Sub
        ''' <summary>
        ''' The four properties have the same names and String type as in the Object-based row
        ''' types, so code that reads rows by these property names works for this type too.
        ''' </summary>
        Public Property Field1() As String
            Get
                ' Returns the reference the caller passed, or a later setter's value, without
                ' copying.
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' The setter and constructor both take String here, so this type never converts on
                ' its own anywhere.
                d_Field1 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the first argument exactly as passed, including Nothing.
        ''' </summary>
        Private d_Field1 As String
        ''' <summary>
        ''' The second column; like the first, it has no link to the other fields.
        ''' </summary>
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                ' Accepts any text, including "", and stores it unchanged.
                d_Field2 = value
            End Set
        End Property
        ''' <summary>
        ''' Written only by the constructor and the Field2 setter.
        ''' </summary>
        Private d_Field2 As String
        ''' <summary>
        ''' The third column, stored without conversion.
        ''' </summary>
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                ' A set replaces the text for this row only.
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        ''' <summary>
        ''' The fourth and last column of this type.
        ''' </summary>
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                ' Stored unchanged; there is no upper limit on length and no check on content.
                d_Field4 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the fourth argument or the last value set through Field4.
        ''' </summary>
        Private d_Field4 As String
    End Class
    ''' <summary>
    ''' A five-column row. Its values are fixed as text at construction, so a later change to the
    ''' source values does not reach the row unless a setter is called.
    ''' </summary>
    Public Class MaterialProperties5
        ''' <summary>
        ''' Five positional arguments: the fifth becomes Field5. A numeric argument such as 25 is
        ''' stored as "25", and later arithmetic on the column must parse it back.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object)
            ' Five Object-to-String conversions run from left to right; the first one that throws
            ' ends the constructor and no instance is returned to the caller.
            Me.d_Field1 = Field1
            ' A Char argument such as "x"c is stored as the one-character string "x".
            Me.d_Field2 = Field2
            ' A Long argument such as 2147483648 is stored as "2147483648"; the text form has no
            ' range limit of its own.
            Me.d_Field3 = Field3
            ' Same rules as the other positions; the fourth argument lands only in d_Field4.
            Me.d_Field4 = Field4
            ' The last conversion; when it succeeds, every field holds text or Nothing.
            Me.d_Field5 = Field5
        End Sub
        ''' <summary>
        ''' The class does not override Equals or GetHashCode, so two rows built from the same five
        ''' values are unequal by Equals and count as distinct keys in a Dictionary or HashSet;
        ''' comparing rows by content means comparing each property.
        ''' </summary>
        Public Property Field1() As String
            Get
                ' Returns the stored text; reading it has no side effect.
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Overwrites the text in place; the row object itself stays the same instance.
                d_Field1 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the first converted value.
        ''' </summary>
        Private d_Field1 As String
        ''' <summary>
        ''' The second column, independent of the others.
        ''' </summary>
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                ' A set here does not touch Field1 or Field3.
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        ''' <summary>
        ''' The third column.
        ''' </summary>
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                ' Accepts Nothing as well as any text.
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        ''' <summary>
        ''' The fourth column.
        ''' </summary>
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        ''' <summary>
        ''' The fifth and last column of this type.
        ''' </summary>
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                ' Replaces only the fifth column's text.
                d_Field5 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the fifth converted argument or the last value set through Field5.
        ''' </summary>
        Private d_Field5 As String
    End Class
    ''' <summary>
    ''' A six-column row. Its properties and fields follow the same pattern as the smaller types.
    ''' </summary>
    Public Class MaterialProperties6
        ''' <summary>
        ''' Six positional arguments, all required. Swapping two arguments swaps the two grid
        ''' columns without any compile error, because every parameter is Object.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object)
            ' Six conversions in argument order; a throw at the third position leaves the first
            ' two fields written in an instance the caller never receives.
            Me.d_Field1 = Field1
            ' The second argument converts independently of the first; a Double in one position
            ' and a String in another is allowed.
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            ' The last of six conversions; after it the row is fully filled.
            Me.d_Field6 = Field6
        End Sub
        ''' <summary>
        ''' Plain storage with no computed value, like every property in this module.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' The setter's String parameter means a caller under Option Strict On must convert
                ' a number itself, for example with ToString, before assigning it.
                d_Field1 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the first converted argument.
        ''' </summary>
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                ' Replacing Field2 leaves Field1 and Field3 untouched.
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        ''' <summary>
        ''' The fourth of six columns.
        ''' </summary>
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        ''' <summary>
        ''' The fifth of six columns.
        ''' </summary>
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        ''' <summary>
        ''' The sixth and last column; a grid with six column styles maps them to Field1 through
        ''' Field6.
        ''' </summary>
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                ' Stores the text unchanged for this row only.
                d_Field6 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the sixth converted argument or the last value set through Field6.
        ''' </summary>
        Private d_Field6 As String
    End Class
    ''' <summary>
    ''' A seven-column row.
    ''' </summary>
    Public Class MaterialProperties7
        ''' <summary>
        ''' Seven positional arguments, converted to text in order from Field1 to Field7.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object)
            ' Seven conversions run top to bottom in the same order as the parameters, Field1
            ' first.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            ' A Boolean True in this position becomes "True", as in any other position.
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            ' The last assignment; once reached, no field is left at its default.
            Me.d_Field7 = Field7
        End Sub
        ''' <summary>
        ''' Same accessor pattern as the smaller types; no property here depends on another.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Stores the given text; no event is raised, so a display holding this row rereads
                ' it to see the change.
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        ''' <summary>
        ''' The fourth of seven columns.
        ''' </summary>
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        ''' <summary>
        ''' The sixth of seven columns.
        ''' </summary>
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        ''' <summary>
        ''' The seventh and last column.
        ''' </summary>
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the seventh converted argument or the last value set through Field7.
        ''' </summary>
        Private d_Field7 As String
    End Class
    ''' <summary>
    ''' An eight-column row.
    ''' </summary>
    Public Class MaterialProperties8
        ''' <summary>
        ''' Eight positional arguments. Nothing in any position leaves that cell's value as Nothing
        ''' rather than "".
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object)
            ' Eight conversions in parameter order; each reads only its own argument, so an error
            ' in one argument never alters another field's text.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            ' The eighth and last assignment of this constructor.
            Me.d_Field8 = Field8
        End Sub
        ''' <summary>
        ''' A grid column mapped to Field1 reads this property; the other seven are reached only
        ''' through their own names.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Assigning Nothing here is allowed and makes the getter return Nothing
                ' afterwards.
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        ''' <summary>
        ''' The fourth of eight columns.
        ''' </summary>
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        ''' <summary>
        ''' The seventh of eight columns.
        ''' </summary>
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        ''' <summary>
        ''' The eighth and last column.
        ''' </summary>
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the eighth converted argument or the last value set through Field8.
        ''' </summary>
        Private d_Field8 As String
    End Class
    ''' <summary>
    ''' A nine-column row.
    ''' </summary>
    Public Class MaterialProperties9
        ''' <summary>
        ''' Nine positional arguments, converted to text in order. A DBNull in any position raises
        ''' InvalidCastException.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object)
            ' Nine conversions from Object to String, always in the order Field1 to Field9.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            ' A Double 0.25 given in the fifth position is stored as "0.25", and arithmetic on
            ' this column must parse it back.
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            ' The last conversion; if any earlier one threw, this line is never reached.
            Me.d_Field9 = Field9
        End Sub
        ''' <summary>
        ''' Same accessor pattern; reading Field1 never depends on the other eight columns.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Overwrites only the first column's text.
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        ''' <summary>
        ''' The ninth and last column; its single-digit suffix is the highest before the two-digit
        ''' names begin in the wider types.
        ''' </summary>
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the ninth converted argument or the last value set through Field9.
        ''' </summary>
        Private d_Field9 As String
    End Class
    ''' <summary>
    ''' A ten-column row. From here on, the numeric suffix of a property name has two digits, so
    ''' Field10 is the tenth column, not the first.
    ''' </summary>
    Public Class MaterialProperties10
        ''' <summary>
        ''' Ten positional arguments. The tenth becomes Field10.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object)
            ' Ten conversions in parameter order; the first argument always goes to d_Field1.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            ' The tenth argument lands in d_Field10, the last field converted.
            Me.d_Field10 = Field10
        End Sub
        ''' <summary>
        ''' The first column; its name shares a prefix with Field10, but the two are separate
        ''' properties with separate fields.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' A set here leaves Field10 unchanged despite the similar name.
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        ''' <summary>
        ''' A mapping name of "Field10" matches this property. "Field1" matches only the first
        ''' column, never this one.
        ''' </summary>
        Public Property Field10() As String
            Get
                ' Returns the tenth column's text, independent of Field1.
                Return d_Field10
            End Get
            Set(ByVal value As String)
                ' Writes d_Field10 only.
                d_Field10 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the tenth converted argument or the last value set through Field10.
        ''' </summary>
        Private d_Field10 As String
    End Class
    ''' <summary>
    ''' An eleven-column row.
    ''' </summary>
    Public Class MaterialProperties11
        ''' <summary>
        ''' Eleven positional arguments, all required and converted to text in order.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object)
            ' Eleven conversions, first to last in parameter order.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            ' The eleventh and last conversion.
            Me.d_Field11 = Field11
        End Sub
        ''' <summary>
        ''' Each of the eleven properties stores and returns its own text with no cross-column
        ''' logic.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        ''' <summary>
        ''' The tenth of eleven columns.
        ''' </summary>
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        ''' <summary>
        ''' The eleventh and last column.
        ''' </summary>
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the eleventh converted argument or the last value set through Field11.
        ''' </summary>
        Private d_Field11 As String
    End Class
    ''' <summary>
    ''' A twelve-column row.
    ''' </summary>
    Public Class MaterialProperties12
        ''' <summary>
        ''' Twelve positional arguments. Every parameter is Object, so the compiler cannot catch an
        ''' argument passed in the wrong position.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object)
            ' Twelve conversions in parameter order; a throw at any position leaves the caller
            ' with no row.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            ' The twelfth and last assignment.
            Me.d_Field12 = Field12
        End Sub
        ''' <summary>
        ''' Same plain accessor pattern as the narrower types.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        ''' <summary>
        ''' The twelfth and last column.
        ''' </summary>
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the twelfth converted argument or the last value set through Field12.
        ''' </summary>
        Private d_Field12 As String
    End Class
    ''' <summary>
    ''' A thirteen-column row.
    ''' </summary>
    Public Class MaterialProperties13
        ''' <summary>
        ''' Thirteen positional arguments, converted to text in order from Field1 to Field13.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object, ByVal Field13 As Object)
            ' Thirteen conversions, always run in parameter order.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            Me.d_Field12 = Field12
            ' The last assignment; reached only after all twelve earlier conversions succeeded.
            Me.d_Field13 = Field13
        End Sub
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        Private d_Field12 As String
        ''' <summary>
        ''' The thirteenth and last column.
        ''' </summary>
        Public Property Field13() As String
            Get
                Return d_Field13
            End Get
            Set(ByVal value As String)
                d_Field13 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the thirteenth converted argument or the last value set through Field13.
        ''' </summary>
        Private d_Field13 As String
    End Class
    ''' <summary>
    ''' A fourteen-column row.
    ''' </summary>
    Public Class MaterialProperties14
        ''' <summary>
        ''' Fourteen positional arguments. The fourteenth becomes Field14.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object, ByVal Field13 As Object, ByVal Field14 As Object)
            ' Fourteen conversions in argument order; positions ten to fourteen follow the same
            ' rules as one to nine.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            Me.d_Field12 = Field12
            Me.d_Field13 = Field13
            ' The fourteenth and last assignment.
            Me.d_Field14 = Field14
        End Sub
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        Private d_Field12 As String
        Public Property Field13() As String
            Get
                Return d_Field13
            End Get
            Set(ByVal value As String)
                d_Field13 = value
            End Set
        End Property
        Private d_Field13 As String
        ''' <summary>
        ''' The fourteenth and last column.
        ''' </summary>
        Public Property Field14() As String
            Get
                Return d_Field14
            End Get
            Set(ByVal value As String)
                d_Field14 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the fourteenth converted argument or the last value set through Field14.
        ''' </summary>
        Private d_Field14 As String
    End Class
    ''' <summary>
    ''' A fifteen-column row.
    ''' </summary>
    Public Class MaterialProperties15
        ''' <summary>
        ''' Fifteen positional arguments, all required. Pass Nothing or "" for any blank cell.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object, ByVal Field13 As Object, ByVal Field14 As Object, ByVal Field15 As Object)
            ' Fifteen conversions run in parameter order, starting with d_Field1.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            Me.d_Field12 = Field12
            Me.d_Field13 = Field13
            Me.d_Field14 = Field14
            ' The fifteenth and last assignment.
            Me.d_Field15 = Field15
        End Sub
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        Private d_Field12 As String
        Public Property Field13() As String
            Get
                Return d_Field13
            End Get
            Set(ByVal value As String)
                d_Field13 = value
            End Set
        End Property
        Private d_Field13 As String
        Public Property Field14() As String
            Get
                Return d_Field14
            End Get
            Set(ByVal value As String)
                d_Field14 = value
            End Set
        End Property
        Private d_Field14 As String
        ''' <summary>
        ''' The fifteenth and last column.
        ''' </summary>
        Public Property Field15() As String
            Get
                Return d_Field15
            End Get
            Set(ByVal value As String)
                d_Field15 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the fifteenth converted argument or the last value set through Field15.
        ''' </summary>
        Private d_Field15 As String
    End Class
    ''' <summary>
    ''' A sixteen-column row.
    ''' </summary>
    Public Class MaterialProperties16
        ''' <summary>
        ''' Sixteen positional arguments, converted to text in order. A failure in any one of them
        ''' leaves no row.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object, ByVal Field13 As Object, ByVal Field14 As Object, ByVal Field15 As Object, ByVal Field16 As Object)
            ' Sixteen conversions in parameter order; each argument goes only to the field with
            ' the same suffix.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            Me.d_Field12 = Field12
            Me.d_Field13 = Field13
            Me.d_Field14 = Field14
            Me.d_Field15 = Field15
            ' The sixteenth and last assignment.
            Me.d_Field16 = Field16
        End Sub
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        Private d_Field12 As String
        Public Property Field13() As String
            Get
                Return d_Field13
            End Get
            Set(ByVal value As String)
                d_Field13 = value
            End Set
        End Property
        Private d_Field13 As String
        Public Property Field14() As String
            Get
                Return d_Field14
            End Get
            Set(ByVal value As String)
                d_Field14 = value
            End Set
        End Property
        Private d_Field14 As String
        Public Property Field15() As String
            Get
                Return d_Field15
            End Get
            Set(ByVal value As String)
                d_Field15 = value
            End Set
        End Property
        Private d_Field15 As String
        ''' <summary>
        ''' The sixteenth and last column.
        ''' </summary>
        Public Property Field16() As String
            Get
                Return d_Field16
            End Get
            Set(ByVal value As String)
                d_Field16 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the sixteenth converted argument or the last value set through Field16.
        ''' </summary>
        Private d_Field16 As String
    End Class
    ''' <summary>
    ''' A seventeen-column row.
    ''' </summary>
    Public Class MaterialProperties17
        ''' <summary>
        ''' Seventeen positional arguments. The seventeenth becomes Field17.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object, ByVal Field13 As Object, ByVal Field14 As Object, ByVal Field15 As Object, ByVal Field16 As Object, ByVal Field17 As Object)
            ' Seventeen conversions in parameter order.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            Me.d_Field12 = Field12
            Me.d_Field13 = Field13
            Me.d_Field14 = Field14
            Me.d_Field15 = Field15
            Me.d_Field16 = Field16
            ' The seventeenth and last assignment of this constructor.
            Me.d_Field17 = Field17
        End Sub
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        Private d_Field12 As String
        Public Property Field13() As String
            Get
                Return d_Field13
            End Get
            Set(ByVal value As String)
                d_Field13 = value
            End Set
        End Property
        Private d_Field13 As String
        Public Property Field14() As String
            Get
                Return d_Field14
            End Get
            Set(ByVal value As String)
                d_Field14 = value
            End Set
        End Property
        Private d_Field14 As String
        Public Property Field15() As String
            Get
                Return d_Field15
            End Get
            Set(ByVal value As String)
                d_Field15 = value
            End Set
        End Property
        Private d_Field15 As String
        Public Property Field16() As String
            Get
                Return d_Field16
            End Get
            Set(ByVal value As String)
                d_Field16 = value
            End Set
        End Property
        Private d_Field16 As String
        ''' <summary>
        ''' The seventeenth and last column.
        ''' </summary>
        Public Property Field17() As String
            Get
                Return d_Field17
            End Get
            Set(ByVal value As String)
                d_Field17 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the seventeenth converted argument or the last value set through Field17.
        ''' </summary>
        Private d_Field17 As String
    End Class
    ''' <summary>
    ''' An eighteen-column row, the widest type in this module. A table with more columns has no
    ''' matching type here.
    ''' </summary>
    Public Class MaterialProperties18
        ''' <summary>
        ''' Eighteen positional arguments, converted to text in order from Field1 to Field18. A
        ''' numeric argument such as 0.5 is stored as its text form, not as a number.
        ''' </summary>
        Public Sub New(ByVal Field1 As Object, ByVal Field2 As Object, ByVal Field3 As Object, ByVal Field4 As Object, ByVal Field5 As Object, ByVal Field6 As Object, ByVal Field7 As Object, ByVal Field8 As Object, ByVal Field9 As Object, ByVal Field10 As Object, ByVal Field11 As Object, ByVal Field12 As Object, ByVal Field13 As Object, ByVal Field14 As Object, ByVal Field15 As Object, ByVal Field16 As Object, ByVal Field17 As Object, ByVal Field18 As Object)
            ' Eighteen conversions, run from Field1 to Field18 in that order; the first failure
            ' ends the constructor.
            Me.d_Field1 = Field1
            Me.d_Field2 = Field2
            Me.d_Field3 = Field3
            Me.d_Field4 = Field4
            Me.d_Field5 = Field5
            Me.d_Field6 = Field6
            ' An Integer 0 here is stored as "0", which is not the same as a blank cell holding ""
            ' or Nothing.
            Me.d_Field7 = Field7
            Me.d_Field8 = Field8
            Me.d_Field9 = Field9
            Me.d_Field10 = Field10
            Me.d_Field11 = Field11
            Me.d_Field12 = Field12
            Me.d_Field13 = Field13
            Me.d_Field14 = Field14
            Me.d_Field15 = Field15
            Me.d_Field16 = Field16
            Me.d_Field17 = Field17
            ' The eighteenth and last assignment; after it every column of the widest row holds
            ' text or Nothing.
            Me.d_Field18 = Field18
        End Sub
        ''' <summary>
        ''' Same accessor pattern as every smaller type; no property here reads another column.
        ''' </summary>
        Public Property Field1() As String
            Get
                Return d_Field1
            End Get
            Set(ByVal value As String)
                ' Overwrites the first column's text for this row only.
                d_Field1 = value
            End Set
        End Property
        Private d_Field1 As String
        Public Property Field2() As String
            Get
                Return d_Field2
            End Get
            Set(ByVal value As String)
                d_Field2 = value
            End Set
        End Property
        Private d_Field2 As String
        Public Property Field3() As String
            Get
                Return d_Field3
            End Get
            Set(ByVal value As String)
                d_Field3 = value
            End Set
        End Property
        Private d_Field3 As String
        Public Property Field4() As String
            Get
                Return d_Field4
            End Get
            Set(ByVal value As String)
                d_Field4 = value
            End Set
        End Property
        Private d_Field4 As String
        Public Property Field5() As String
            Get
                Return d_Field5
            End Get
            Set(ByVal value As String)
                d_Field5 = value
            End Set
        End Property
        Private d_Field5 As String
        Public Property Field6() As String
            Get
                Return d_Field6
            End Get
            Set(ByVal value As String)
                d_Field6 = value
            End Set
        End Property
        Private d_Field6 As String
        Public Property Field7() As String
            Get
                Return d_Field7
            End Get
            Set(ByVal value As String)
                d_Field7 = value
            End Set
        End Property
        Private d_Field7 As String
        Public Property Field8() As String
            Get
                Return d_Field8
            End Get
            Set(ByVal value As String)
                d_Field8 = value
            End Set
        End Property
        Private d_Field8 As String
        Public Property Field9() As String
            Get
                Return d_Field9
            End Get
            Set(ByVal value As String)
                d_Field9 = value
            End Set
        End Property
        Private d_Field9 As String
        Public Property Field10() As String
            Get
                Return d_Field10
            End Get
            Set(ByVal value As String)
                d_Field10 = value
            End Set
        End Property
        Private d_Field10 As String
        Public Property Field11() As String
            Get
                Return d_Field11
            End Get
            Set(ByVal value As String)
                d_Field11 = value
            End Set
        End Property
        Private d_Field11 As String
        Public Property Field12() As String
            Get
                Return d_Field12
            End Get
            Set(ByVal value As String)
                d_Field12 = value
            End Set
        End Property
        Private d_Field12 As String
        Public Property Field13() As String
            Get
                Return d_Field13
            End Get
            Set(ByVal value As String)
                d_Field13 = value
            End Set
        End Property
        Private d_Field13 As String
        Public Property Field14() As String
            Get
                Return d_Field14
            End Get
            Set(ByVal value As String)
                d_Field14 = value
            End Set
        End Property
        Private d_Field14 As String
        Public Property Field15() As String
            Get
                Return d_Field15
            End Get
            Set(ByVal value As String)
                d_Field15 = value
            End Set
        End Property
        Private d_Field15 As String
        Public Property Field16() As String
            Get
                Return d_Field16
            End Get
            Set(ByVal value As String)
                d_Field16 = value
            End Set
        End Property
        Private d_Field16 As String
        Public Property Field17() As String
            Get
                Return d_Field17
            End Get
            Set(ByVal value As String)
                d_Field17 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the seventeenth converted argument or the last value set through Field17.
        ''' </summary>
        Private d_Field17 As String
        ''' <summary>
        ''' The last column. Its mapping name is "Field18".
        ''' </summary>
        Public Property Field18() As String
            Get
                ' Returns the stored text, possibly Nothing, with no conversion.
                Return d_Field18
            End Get
            Set(ByVal value As String)
                ' Stores the text unchanged; the setter raises no event.
                d_Field18 = value
            End Set
        End Property
        ''' <summary>
        ''' Holds the eighteenth converted argument or the last value set through Field18.
        ''' </summary>
        Private d_Field18 As String
    End Class

End Module
