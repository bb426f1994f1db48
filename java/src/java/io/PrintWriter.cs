/*
 * Gives C# code access to a Java PrintWriter through JNI. The static constructor resolves the Java
 * class, eight constructor handles and forty method handles by their JNI descriptors. Each C#
 * member packs its arguments into an object array in descriptor order and calls the matching
 * handle. Void methods use CallVoid and checkError uses CallBoolean. The methods that return
 * objects use CallObject and wrap the result in a new C# PrintWriter. Instances come from a
 * constructor handle or from wrapping an existing Java reference, and all of them share the static
 * handles.
 */
namespace java.io {
    public class PrintWriter : Writer {
        private static readonly Caffeine.Jni.JClass clazz;
        private static readonly Caffeine.Jni.JConstructor ctor0;
        private static readonly Caffeine.Jni.JConstructor ctor1;
        private static readonly Caffeine.Jni.JConstructor ctor2;
        private static readonly Caffeine.Jni.JConstructor ctor3;
        private static readonly Caffeine.Jni.JConstructor ctor4;
        private static readonly Caffeine.Jni.JConstructor ctor5;
        private static readonly Caffeine.Jni.JConstructor ctor6;
        private static readonly Caffeine.Jni.JConstructor ctor7;
        private static readonly Caffeine.Jni.JMethod println_mid0;
        private static readonly Caffeine.Jni.JMethod println_mid1;
        private static readonly Caffeine.Jni.JMethod println_mid2;
        private static readonly Caffeine.Jni.JMethod println_mid3;
        private static readonly Caffeine.Jni.JMethod println_mid4;
        private static readonly Caffeine.Jni.JMethod println_mid5;
        private static readonly Caffeine.Jni.JMethod println_mid6;
        private static readonly Caffeine.Jni.JMethod println_mid7;
        private static readonly Caffeine.Jni.JMethod println_mid8;
        private static readonly Caffeine.Jni.JMethod println_mid9;
        private static readonly Caffeine.Jni.JMethod format_mid10;
        private static readonly Caffeine.Jni.JMethod format_mid11;
        private static readonly Caffeine.Jni.JMethod print_mid12;
        private static readonly Caffeine.Jni.JMethod print_mid13;
        private static readonly Caffeine.Jni.JMethod print_mid14;
        private static readonly Caffeine.Jni.JMethod print_mid15;
        private static readonly Caffeine.Jni.JMethod print_mid16;
        private static readonly Caffeine.Jni.JMethod print_mid17;
        private static readonly Caffeine.Jni.JMethod print_mid18;
        private static readonly Caffeine.Jni.JMethod print_mid19;
        private static readonly Caffeine.Jni.JMethod print_mid20;
        private static readonly Caffeine.Jni.JMethod checkError_mid21;
        private static readonly Caffeine.Jni.JMethod printf_mid22;
        private static readonly Caffeine.Jni.JMethod printf_mid23;
        private static readonly Caffeine.Jni.JMethod append_mid24;
        private static readonly Caffeine.Jni.JMethod append_mid25;
        private static readonly Caffeine.Jni.JMethod append_mid26;
        private static readonly Caffeine.Jni.JMethod append_mid27;
        private static readonly Caffeine.Jni.JMethod append_mid28;
        private static readonly Caffeine.Jni.JMethod append_mid29;
        private static readonly Caffeine.Jni.JMethod append_mid30;
        private static readonly Caffeine.Jni.JMethod append_mid31;
        private static readonly Caffeine.Jni.JMethod append_mid32;
        private static readonly Caffeine.Jni.JMethod write_mid33;
        private static readonly Caffeine.Jni.JMethod write_mid34;
        private static readonly Caffeine.Jni.JMethod write_mid35;
        private static readonly Caffeine.Jni.JMethod write_mid36;
        private static readonly Caffeine.Jni.JMethod write_mid37;
        private static readonly Caffeine.Jni.JMethod close_mid38;
        private static readonly Caffeine.Jni.JMethod flush_mid39;

        static PrintWriter() {
            clazz = Caffeine.Jni.JClass.ForName("java/io/PrintWriter");
            // ctor0 and ctor7 end in Z, so their C# bool argument is sent as a Java boolean.
            ctor0 = clazz.GetConstructor("(Ljava/io/OutputStream;Z)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/File;)V");
            ctor3 = clazz.GetConstructor("(Ljava/io/File;Ljava/lang/String;)V");
            ctor4 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/String;)V");
            ctor5 = clazz.GetConstructor("(Ljava/io/Writer;)V");
            ctor6 = clazz.GetConstructor("(Ljava/io/OutputStream;)V");
            ctor7 = clazz.GetConstructor("(Ljava/io/Writer;Z)V");
            println_mid0 = clazz.GetMethod("println", "(D)V");
            println_mid1 = clazz.GetMethod("println", "([C)V");
            println_mid2 = clazz.GetMethod("println", "(F)V");
            println_mid3 = clazz.GetMethod("println", "(Ljava/lang/String;)V");
            println_mid4 = clazz.GetMethod("println", "(Ljava/lang/Object;)V");
            println_mid5 = clazz.GetMethod("println", "(I)V");
            println_mid6 = clazz.GetMethod("println", "(C)V");
            println_mid7 = clazz.GetMethod("println", "(Z)V");
            println_mid8 = clazz.GetMethod("println", "()V");
            println_mid9 = clazz.GetMethod("println", "(J)V");
            // The part after the closing parenthesis is the return type, here PrintWriter. The
            // "[Ljava/lang/Object;" after the String is the argument list, passed as one array
            // parameter.
            format_mid10 = clazz.GetMethod("format", "(Ljava/util/Locale;Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintWriter;");
            format_mid11 = clazz.GetMethod("format", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintWriter;");
            print_mid12 = clazz.GetMethod("print", "(F)V");
            print_mid13 = clazz.GetMethod("print", "(J)V");
            print_mid14 = clazz.GetMethod("print", "(I)V");
            print_mid15 = clazz.GetMethod("print", "(C)V");
            print_mid16 = clazz.GetMethod("print", "(Z)V");
            print_mid17 = clazz.GetMethod("print", "(Ljava/lang/Object;)V");
            print_mid18 = clazz.GetMethod("print", "(Ljava/lang/String;)V");
            print_mid19 = clazz.GetMethod("print", "([C)V");
            print_mid20 = clazz.GetMethod("print", "(D)V");
            checkError_mid21 = clazz.GetMethod("checkError", "()Z");
            printf_mid22 = clazz.GetMethod("printf", "(Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintWriter;");
            printf_mid23 = clazz.GetMethod("printf", "(Ljava/util/Locale;Ljava/lang/String;[Ljava/lang/Object;)Ljava/io/PrintWriter;");
            // The nine append lookups cover three parameter shapes, each paired with three return
            // types: PrintWriter, Appendable and Writer. JNI treats these as separate methods
            // because the return type is part of the descriptor.
            append_mid24 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/io/PrintWriter;");
            append_mid25 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/io/PrintWriter;");
            append_mid26 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
            append_mid27 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
            append_mid28 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/io/Writer;");
            append_mid29 = clazz.GetMethod("append", "(C)Ljava/io/Writer;");
            append_mid30 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/io/Writer;");
            append_mid31 = clazz.GetMethod("append", "(C)Ljava/io/PrintWriter;");
            append_mid32 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
            write_mid33 = clazz.GetMethod("write", "([CII)V");
            write_mid34 = clazz.GetMethod("write", "(Ljava/lang/String;II)V");
            write_mid35 = clazz.GetMethod("write", "([C)V");
            write_mid36 = clazz.GetMethod("write", "(I)V");
            write_mid37 = clazz.GetMethod("write", "(Ljava/lang/String;)V");
            close_mid38 = clazz.GetMethod("close", "()V");
            flush_mid39 = clazz.GetMethod("flush", "()V");
        }

        /// <summary>
        /// arg0 fills the OutputStream slot and arg1 the boolean slot of
        /// "(Ljava/io/OutputStream;Z)V", so the array order must follow the descriptor.
        /// </summary>
        public PrintWriter(OutputStream arg0, bool arg1) : base(ctor0, new object[] { arg0, arg1 }) {
        }

        /// <summary>
        /// Passes one Java string to the "(Ljava/lang/String;)V" constructor. The two-string
        /// overload below uses ctor4 instead.
        /// </summary>
        public PrintWriter(java.lang.String arg0) : base(ctor1, new object[] { arg0 }) {
        }

        /// <summary>
        /// Uses the File-only handle; the overload that adds a string uses ctor3.
        /// </summary>
        public PrintWriter(File arg0) : base(ctor2, new object[] { arg0 }) {
        }

        public PrintWriter(File arg0, java.lang.String arg1) : base(ctor3, new object[] { arg0, arg1 }) {
        }

        public PrintWriter(java.lang.String arg0, java.lang.String arg1) : base(ctor4, new object[] { arg0, arg1 }) {
        }

        /// <summary>
        /// Writer-only constructor (ctor5); the overload that adds a bool uses ctor7.
        /// </summary>
        public PrintWriter(Writer arg0) : base(ctor5, new object[] { arg0 }) {
        }

        /// <summary>
        /// OutputStream-only constructor (ctor6); the overload that adds a bool uses ctor0.
        /// </summary>
        public PrintWriter(OutputStream arg0) : base(ctor6, new object[] { arg0 }) {
        }

        public PrintWriter(Writer arg0, bool arg1) : base(ctor7, new object[] { arg0, arg1 }) {
        }

        /// <summary>
        /// Lets a subclass run its own Java constructor handle with its own arguments instead of
        /// one of the eight above.
        /// </summary>
        protected PrintWriter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {
        }

        /// <summary>
        /// Wraps an already existing Java object without calling any Java constructor; the
        /// result-wrapping methods below take this path.
        /// </summary>
        public PrintWriter(Caffeine.Jni.JObject other) : base(other) {
        }

        public static Caffeine.Jni.JClass JClass {
            get { return clazz; }
        }

        /// <summary>
        /// The C# double is bound to the "(D)V" overload. Each println and print overload below
        /// follows the same pattern with its own handle.
        /// </summary>
        public virtual void println(double arg0) {
            println_mid0.CallVoid(this, new object[] { arg0 });
        }

        public virtual void println(char[] arg0) {
            println_mid1.CallVoid(this, new object[] { arg0 });
        }

        public virtual void println(float arg0) {
            println_mid2.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// C# picks between this overload and the java.lang.Object one by the argument's static
        /// type at compile time, and that choice decides which Java handle runs.
        /// </summary>
        public virtual void println(java.lang.String arg0) {
            println_mid3.CallVoid(this, new object[] { arg0 });
        }

        public virtual void println(java.lang.Object arg0) {
            println_mid4.CallVoid(this, new object[] { arg0 });
        }

        public virtual void println(int arg0) {
            println_mid5.CallVoid(this, new object[] { arg0 });
        }

        public virtual void println(char arg0) {
            println_mid6.CallVoid(this, new object[] { arg0 });
        }

        public virtual void println(bool arg0) {
            println_mid7.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// The empty array matches the "()V" descriptor, which takes no arguments.
        /// </summary>
        public virtual void println() {
            println_mid8.CallVoid(this, new object[0]);
        }

        public virtual void println(long arg0) {
            println_mid9.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// arg2 travels as one element of the argument array, matching the single Object array
        /// parameter. The returned reference gets a new C# wrapper, so the result is a different C#
        /// object from this even when it refers to the same Java object.
        /// </summary>
        public virtual PrintWriter format(java.util.Locale arg0, java.lang.String arg1, java.lang.Object[] arg2) {
            return new PrintWriter(format_mid10.CallObject(this, new object[] { arg0, arg1, arg2 }));
        }

        public virtual PrintWriter format(java.lang.String arg0, java.lang.Object[] arg1) {
            return new PrintWriter(format_mid11.CallObject(this, new object[] { arg0, arg1 }));
        }

        public virtual void print(float arg0) {
            print_mid12.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// The C# long is sent as the Java long of "(J)V".
        /// </summary>
        public virtual void print(long arg0) {
            print_mid13.CallVoid(this, new object[] { arg0 });
        }

        public virtual void print(int arg0) {
            print_mid14.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// The C# char is sent as the Java char of "(C)V".
        /// </summary>
        public virtual void print(char arg0) {
            print_mid15.CallVoid(this, new object[] { arg0 });
        }

        public virtual void print(bool arg0) {
            print_mid16.CallVoid(this, new object[] { arg0 });
        }

        public virtual void print(java.lang.Object arg0) {
            print_mid17.CallVoid(this, new object[] { arg0 });
        }

        public virtual void print(java.lang.String arg0) {
            print_mid18.CallVoid(this, new object[] { arg0 });
        }

        public virtual void print(char[] arg0) {
            print_mid19.CallVoid(this, new object[] { arg0 });
        }

        public virtual void print(double arg0) {
            print_mid20.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Uses CallBoolean because the "()Z" descriptor returns a Java boolean.
        /// </summary>
        public virtual bool checkError() {
            return checkError_mid21.CallBoolean(this, new object[0]);
        }

        /// <summary>
        /// The result is wrapped as a PrintWriter but returned under the Writer type, so callers
        /// need a cast to reach members such as print.
        /// </summary>
        public virtual Writer printf(java.lang.String arg0, java.lang.Object[] arg1) {
            return new PrintWriter(printf_mid22.CallObject(this, new object[] { arg0, arg1 }));
        }

        public virtual Writer printf(java.util.Locale arg0, java.lang.String arg1, java.lang.Object[] arg2) {
            return new PrintWriter(printf_mid23.CallObject(this, new object[] { arg0, arg1, arg2 }));
        }

        /// <summary>
        /// Binds to append_mid24, the overload returning PrintWriter; the result is wrapped as a
        /// PrintWriter and handed back as Appendable.
        /// </summary>
        public override java.lang.Appendable append(java.lang.CharSequence arg0, int arg1, int arg2) {
            return new PrintWriter(append_mid24.CallObject(this, new object[] { arg0, arg1, arg2 }));
        }

        /// <summary>
        /// Uses append_mid25, the single-CharSequence overload with a PrintWriter result.
        /// </summary>
        public override java.lang.Appendable append(java.lang.CharSequence arg0) {
            return new PrintWriter(append_mid25.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// Uses append_mid31, the "(C)Ljava/io/PrintWriter;" handle, rather than the char overloads
        /// that return Appendable or Writer.
        /// </summary>
        public override java.lang.Appendable append(char arg0) {
            return new PrintWriter(append_mid31.CallObject(this, new object[] { arg0 }));
        }

        /// <summary>
        /// arg1 and arg2 go unchanged to the two ints of "([CII)V", and nothing checks their range
        /// on the C# side.
        /// </summary>
        public override void write(char[] arg0, int arg1, int arg2) {
            write_mid33.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        public override void write(java.lang.String arg0, int arg1, int arg2) {
            write_mid34.CallVoid(this, new object[] { arg0, arg1, arg2 });
        }

        /// <summary>
        /// Sends the whole array as the single "([C)V" argument.
        /// </summary>
        public override void write(char[] arg0) {
            write_mid35.CallVoid(this, new object[] { arg0 });
        }

        public override void write(int arg0) {
            write_mid36.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// Whole-string counterpart of the three-argument write above, bound to
        /// "(Ljava/lang/String;)V".
        /// </summary>
        public override void write(java.lang.String arg0) {
            write_mid37.CallVoid(this, new object[] { arg0 });
        }

        /// <summary>
        /// close and flush both forward an empty argument array to their "()V" handles.
        /// </summary>
        public override void close() {
            close_mid38.CallVoid(this, new object[0]);
        }

        public override void flush() {
            flush_mid39.CallVoid(this, new object[0]);
        }
    }
}
