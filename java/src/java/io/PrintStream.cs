/*
 * Gives C# code a typed handle on a Java PrintStream object in the JVM and forwards each call to
 * it through Caffeine.Jni handles. The static constructor resolves the class and one constructor
 * or method handle per Java descriptor, and stores them in static fields. Each C# constructor or
 * method then puts its arguments into an object array in descriptor order and invokes the matching
 * handle against this. Calls whose Java counterpart returns a PrintStream wrap the returned
 * reference in a fresh C# PrintStream through the JObject constructor. C# runs the static
 * constructor before any instance is built, so the handles are set before the first base(ctorN,
 * ...) call reads them.
 */
namespace java.io {
    using java.lang;
    using java.util;
    using System;
    using Caffeine.Jni;
    
    
    /// <summary>
    /// Derives from FilterOutputStream, so a wrapper can go wherever an OutputStream is expected;
    /// write, close and flush override the base versions so they dispatch through the handles
    /// resolved on java/io/PrintStream.
    /// </summary>
    public class PrintStream : FilterOutputStream, Appendable, Closeable, AutoCloseable {
        
        /// <summary>
        /// Shared by all instances and exposed through the JClass property; it is assigned only in
        /// the static constructor.
        /// </summary>
        private static Caffeine.Jni.JClass clazz;
        
        /// <summary>
        /// ctor0 to ctor6 each back one public C# constructor below; the pairing is by descriptor
        /// string, and the index is only the order of lookup.
        /// </summary>
        private static Caffeine.Jni.JConstructor ctor0;
        
        private static Caffeine.Jni.JConstructor ctor1;
        
        private static Caffeine.Jni.JConstructor ctor2;
        
        private static Caffeine.Jni.JConstructor ctor3;
        
        private static Caffeine.Jni.JConstructor ctor4;
        
        private static Caffeine.Jni.JConstructor ctor5;
        
        private static Caffeine.Jni.JConstructor ctor6;

        private static Caffeine.Jni.JMethod println_mid0;
        
        private static Caffeine.Jni.JMethod println_mid1;
        
        private static Caffeine.Jni.JMethod println_mid2;
        
        private static Caffeine.Jni.JMethod println_mid3;
        
        private static Caffeine.Jni.JMethod println_mid4;
        
        private static Caffeine.Jni.JMethod println_mid5;
        
        private static Caffeine.Jni.JMethod println_mid6;
        
        private static Caffeine.Jni.JMethod println_mid7;
        
        private static Caffeine.Jni.JMethod println_mid8;
        
        private static Caffeine.Jni.JMethod println_mid9;

        private static Caffeine.Jni.JMethod append_mid10;
        
        private static Caffeine.Jni.JMethod append_mid11;
        
        private static Caffeine.Jni.JMethod append_mid12;
        
        private static Caffeine.Jni.JMethod append_mid13;
        
        private static Caffeine.Jni.JMethod append_mid14;
        
        private static Caffeine.Jni.JMethod append_mid15;
        
        /// <summary>
        /// format_mid16 takes a Locale before the pattern and format_mid17 does not; both take the
        /// arguments as one Object array, which is the JVM form of Java varargs.
        /// </summary>
        private static Caffeine.Jni.JMethod format_mid16;
        
        private static Caffeine.Jni.JMethod format_mid17;
        
        /// <summary>
        /// These cover the same parameter types as the println handles but are numbered in a
        /// different order: print_mid18 is the float overload while println_mid0 is char[], so
        /// match handles by descriptor when editing.
        /// </summary>
        private static Caffeine.Jni.JMethod print_mid18;
        
        private static Caffeine.Jni.JMethod print_mid19;
        
        private static Caffeine.Jni.JMethod print_mid20;
        
        private static Caffeine.Jni.JMethod print_mid21;
        
        private static Caffeine.Jni.JMethod print_mid22;
        
        private static Caffeine.Jni.JMethod print_mid23;
        
        private static Caffeine.Jni.JMethod print_mid24;
        
        private static Caffeine.Jni.JMethod print_mid25;
        
        private static Caffeine.Jni.JMethod print_mid26;
        
        private static Caffeine.Jni.JMethod checkError_mid27;
        
        private static Caffeine.Jni.JMethod printf_mid28;
        
        private static Caffeine.Jni.JMethod printf_mid29;
        
        private static Caffeine.Jni.JMethod write_mid30;
        
        private static Caffeine.Jni.JMethod write_mid31;
        
        private static Caffeine.Jni.JMethod close_mid32;
        
        private static Caffeine.Jni.JMethod flush_mid33;
        
        /// <summary>
        /// C# runs this once, before the first instance is created or a static member is read, so
        /// every wrapper below finds its handle already resolved.
        /// </summary>
        static PrintStream() {
            // The class name uses slashes, the JVM internal form, not the dotted Java source form.
            clazz = Caffeine.Jni.JClass.ForName("java/io/PrintStream");
            ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
            // Descriptor trace: (Ljava/io/OutputStream;Z)V reads as an OutputStream, then Z for
            // boolean, returning V for void, which pairs it with the C# constructor taking
            // (OutputStream, bool).
            ctor1 = clazz.GetConstructor("(Ljava/io/OutputStream;Z)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/OutputStream;ZLjava/lang/String;)V");
            ctor3 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor5 = clazz.GetConstructor("(Ljava/io/File;Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/io/File;)V");
            println_mid0 = clazz.GetMethod("println", "([C)V");
            println_mid1 = clazz.GetMethod("println", "(D)V");
            println_mid2 = clazz.GetMethod("println", "(F)V");
            println_mid3 = clazz.GetMethod("println", "(Ljava/lang/String;)V");
            println_mid4 = clazz.GetMethod("println", "(Ljava/lang/Object;)V");
            println_mid5 = clazz.GetMethod("println", "(Z)V");
            println_mid6 = clazz.GetMethod("println", "()V");
            println_mid7 = clazz.GetMethod("println", "(C)V");
            println_mid8 = clazz.GetMethod("println", "(I)V");
            println_mid9 = clazz.GetMethod("println", "(J)V");
            append_mid10 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
            // II after the CharSequence means two ints; the type after the closing parenthesis is
            // all that separates this descriptor from append_mid14.
            append_mid11 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/io/PrintStream;");
            append_mid12 = clazz.GetMethod("append", "(C)Ljava/io/PrintStream;");
            append_mid13 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/io/PrintStream;");
            append_mid14 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
            append_mid15 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            // [Ljava/lang/Object; is an Object array, so callers hand format a java.lang.Object[]
            // rather than separate arguments.
            format_mid16 = clazz.GetMethod("format", "(Ljava/util/Locale;Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintStream;");
            format_mid17 = clazz.GetMethod("format", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintStream;");
            print_mid18 = clazz.GetMethod("print", "(F)V");
            print_mid19 = clazz.GetMethod("print", "(J)V");
            print_mid20 = clazz.GetMethod("print", "(I)V");
            print_mid21 = clazz.GetMethod("print", "(C)V");
            print_mid22 = clazz.GetMethod("print", "(Z)V");
            print_mid23 = clazz.GetMethod("print", "(Ljava/lang/Object;)V");
            print_mid24 = clazz.GetMethod("print", "(Ljava/lang/String;)V");
            print_mid25 = clazz.GetMethod("print", "([C)V");
            print_mid26 = clazz.GetMethod("print", "(D)V");
            checkError_mid27 = clazz.GetMethod("checkError", "()Z");
            printf_mid28 = clazz.GetMethod("printf", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintStream;");
            printf_mid29 = clazz.GetMethod("printf", "(Ljava/util/Locale;Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintStream;");
            write_mid30 = clazz.GetMethod("write", "([BII)V");
            write_mid31 = clazz.GetMethod("write", "(I)V");
            close_mid32 = clazz.GetMethod("close", "()V");
            flush_mid33 = clazz.GetMethod("flush", "()V");
        }
        
        /// <summary>
        /// Creates a new Java object through ctor0; the array holds the values in the order the
        /// descriptor lists them, here just the stream.
        /// </summary>
        public PrintStream(OutputStream arg0) : 
                base(ctor0, new object[] {
                            arg0}) {
        }
        
        /// <summary>
        /// arg1 is boxed into the array as a C# bool and has to line up with the Z in ctor1's
        /// descriptor.
        /// </summary>
        public PrintStream(OutputStream arg0, bool arg1) : 
                base(ctor1, new object[] {
                            arg0,
                            arg1}) {
        }
        
        /// <summary>
        /// Three slots in descriptor order: stream, boolean, then string. The array is typed
        /// object[], so the C# compiler would not catch swapped entries.
        /// </summary>
        public PrintStream(OutputStream arg0, bool arg1, java.lang.String arg2) : 
                base(ctor2, new object[] {
                            arg0,
                            arg1,
                            arg2}) {
        }
        
        /// <summary>
        /// ctor3 and ctor6 both take a single argument; C# overload resolution on the parameter
        /// type (String or File) is what picks the handle.
        /// </summary>
        public PrintStream(java.lang.String arg0) : 
                base(ctor3, new object[] {
                            arg0}) {
        }
        
        public PrintStream(java.lang.String arg0, java.lang.String arg1) : 
                base(ctor4, new object[] {
                            arg0,
                            arg1}) {
        }
        
        /// <summary>
        /// The File goes first and the String second, matching ctor5's (File, String) descriptor.
        /// </summary>
        public PrintStream(File arg0, java.lang.String arg1) : 
                base(ctor5, new object[] {
                            arg0,
                            arg1}) {
        }
        
        public PrintStream(File arg0) : 
                base(ctor6, new object[] {
                            arg0}) {
        }
        
        /// <summary>
        /// For subclasses that resolve their own constructor handle; the handle and arguments pass
        /// to the base class unchanged.
        /// </summary>
        protected PrintStream(JConstructor ctr, params object[] args) : 
                base(ctr, args) {
        }
        
        /// <summary>
        /// Wraps a Java object that already exists instead of creating one; the methods that return
        /// PrintStream use it to wrap their results.
        /// </summary>
        public PrintStream(JObject other) : 
                base(other) {
        }
        
        /// <summary>
        /// Reading this property also triggers the static constructor, so the returned handle is
        /// always the resolved one.
        /// </summary>
        public static Caffeine.Jni.JClass JClass {
            get {
                return clazz;
            }
        }
        
        /// <summary>
        /// This is the shape of the one-argument void wrappers: the argument goes into a
        /// one-element object array, and CallVoid runs the handle with this as receiver.
        /// </summary>
        public virtual void println(char[] arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid0;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// A C# double reaches the D descriptor, so println(1.5) calls the Java double overload,
        /// not the float one.
        /// </summary>
        public virtual void println(double arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid1;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// C# float literals need the f suffix: println(1.5f) lands here, while println(1.5) lands
        /// on the double overload.
        /// </summary>
        public virtual void println(float arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid2;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// A java.lang.String argument binds here and reaches println_mid3, the String descriptor,
        /// not the Object one.
        /// </summary>
        public virtual void println(java.lang.String arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid3;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void println(java.lang.Object arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid4;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void println(bool arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid5;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// No argument array is built; the handle is called with only the receiver, matching the
        /// empty ()V descriptor.
        /// </summary>
        public virtual void println() {
            println_mid6.CallVoid(this);
        }
        
        /// <summary>
        /// A C# char is 16 bits like the Java C type, so the value passes without narrowing.
        /// </summary>
        public virtual void println(char arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid7;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// int maps to I; a C# byte or short argument also binds here through implicit widening,
        /// since int is the closest overload.
        /// </summary>
        public virtual void println(int arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid8;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// C# long and Java J are both 64-bit, so the full range passes through.
        /// </summary>
        public virtual void println(long arg0) {
            Caffeine.Jni.JMethod mtmp0 = println_mid9;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// Calls append_mid11, whose descriptor returns PrintStream, and wraps the result in a new
        /// C# PrintStream. The declared type is Appendable for the interface, but the object is
        /// always a PrintStream wrapper, so casting back succeeds; it is a different C# object from
        /// this.
        /// </summary>
        public virtual java.lang.Appendable append(java.lang.CharSequence arg0, int arg1, int arg2) {
            Caffeine.Jni.JMethod mtmp0 = append_mid11;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[3];
            args0[0] = arg0;
            args0[1] = arg1;
            args0[2] = arg2;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        /// <summary>
        /// The char is boxed as a C# char for the C descriptor of append_mid12; the result is
        /// wrapped the same way as in the range overload.
        /// </summary>
        public virtual java.lang.Appendable append(char arg0) {
            Caffeine.Jni.JMethod mtmp0 = append_mid12;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[1];
            args0[0] = arg0;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        public virtual java.lang.Appendable append(java.lang.CharSequence arg0) {
            Caffeine.Jni.JMethod mtmp0 = append_mid13;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[1];
            args0[0] = arg0;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        /// <summary>
        /// Locale, pattern and argument array go in that order to format_mid16. The result is
        /// wrapped as a new PrintStream, so each chained call holds its own wrapper.
        /// </summary>
        public virtual PrintStream format(Locale arg0, java.lang.String arg1, java.lang.Object[] arg2) {
            Caffeine.Jni.JMethod mtmp0 = format_mid16;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[3];
            args0[0] = arg0;
            args0[1] = arg1;
            args0[2] = arg2;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        /// <summary>
        /// arg1 fills a single slot, so the whole Object[] reaches Java as one array argument
        /// instead of being spread.
        /// </summary>
        public virtual PrintStream format(java.lang.String arg0, java.lang.Object[] arg1) {
            Caffeine.Jni.JMethod mtmp0 = format_mid17;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[2];
            args0[0] = arg0;
            args0[1] = arg1;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        /// <summary>
        /// The print family mirrors println one for one but uses the print_mid handles, whose
        /// numbering differs from println's.
        /// </summary>
        public virtual void print(float arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid18;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(long arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid19;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(int arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid20;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(char arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid21;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(bool arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid22;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(java.lang.Object arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid23;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(java.lang.String arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid24;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// A C# char[] binds here and maps to the [C descriptor.
        /// </summary>
        public virtual void print(char[] arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid25;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public virtual void print(double arg0) {
            Caffeine.Jni.JMethod mtmp0 = print_mid26;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// Uses CallBoolean because the descriptor returns Z; the value comes back as a C# bool
        /// with no further conversion.
        /// </summary>
        public virtual bool checkError() {
            bool result0 = checkError_mid27.CallBoolean(this);
            return result0;
        }
        
        /// <summary>
        /// Works like format without a Locale but uses printf_mid28. The printf numbering runs the
        /// other way from format's: 28 has no Locale and 29 has one.
        /// </summary>
        public virtual PrintStream printf(java.lang.String arg0, java.lang.Object[] arg1) {
            Caffeine.Jni.JMethod mtmp0 = printf_mid28;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[2];
            args0[0] = arg0;
            args0[1] = arg1;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        public virtual PrintStream printf(Locale arg0, java.lang.String arg1, java.lang.Object[] arg2) {
            Caffeine.Jni.JMethod mtmp0 = printf_mid29;
            PrintStream tmp0 = this;
            PrintStream result0;
            object[] args0 = new object[3];
            args0[0] = arg0;
            args0[1] = arg1;
            args0[2] = arg2;
            result0 = new PrintStream(mtmp0.CallObject(tmp0, args0));
            return result0;
        }
        
        /// <summary>
        /// Overrides the base write so byte-array writes go through the handle resolved on
        /// PrintStream. The slots hold the array and then the two ints, matching ([BII)V.
        /// </summary>
        public override void write(byte[] arg0, int arg1, int arg2) {
            Caffeine.Jni.JMethod mtmp0 = write_mid30;
            PrintStream tmp0 = this;
            object[] args0 = new object[3];
            args0[0] = arg0;
            args0[1] = arg1;
            args0[2] = arg2;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        public override void write(int arg0) {
            Caffeine.Jni.JMethod mtmp0 = write_mid31;
            PrintStream tmp0 = this;
            object[] args0 = new object[1];
            args0[0] = arg0;
            mtmp0.CallVoid(tmp0, args0);
        }
        
        /// <summary>
        /// close and flush take no arguments, so like println() they call their handles with only
        /// the receiver.
        /// </summary>
        public override void close() {
            close_mid32.CallVoid(this);
        }
        
        public override void flush() {
            flush_mid33.CallVoid(this);
        }
    }
}
