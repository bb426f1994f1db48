/*
 * Exposes the JVM's java.util.Scanner to C# through the Caffeine.Jni bindings. The static
 * constructor looks up the Java class once, along with each constructor and method handle, by its
 * JNI type descriptor, and keeps them in static readonly fields. Each C# constructor passes one
 * cached constructor handle and its arguments to the base class. Each instance method calls its
 * cached JMethod on this object through the Call variant that matches the Java return type. Object
 * results are wrapped in C# proxy types. Methods that return a Scanner wrap the returned reference
 * in a new C# Scanner rather than returning this.
 */
namespace java.util {
    using System;
    using Caffeine.Jni;
    /// <summary>
    /// The class is sealed, so the protected handle-taking constructor can only be reached from
    /// this class itself. Every other constructor chooses its Java overload by passing a specific
    /// cached JConstructor.
    /// </summary>
    public sealed class Scanner : java.lang.Object, Iterator, java.io.Closeable, java.lang.AutoCloseable {
        /// <summary>
        /// Uses ctor0, whose descriptor "(Ljava/io/InputStream;)V" means one InputStream parameter
        /// and a void return, as JNI constructors always declare. The base class invokes it with
        /// arg0 to create the Java-side Scanner.
        /// </summary>
        public Scanner(java.io.InputStream arg0):base(ctor0, arg0) {
        }

        /// <summary>
        /// Uses ctor1, the Readable overload, so any Java Readable can serve as the input source.
        /// </summary>
        public Scanner(java.lang.Readable arg0):base(ctor1, arg0) {
        }

        /// <summary>
        /// The second argument is the charset name for Java's Scanner(InputStream, String).
        /// Arguments are passed positionally, so their order must match the order in the
        /// "(Ljava/io/InputStream;Ljava/lang/String;)V" descriptor.
        /// </summary>
        public Scanner(java.io.InputStream arg0, java.lang.String arg1):base(ctor2, arg0, arg1) {
        }

        /// <summary>
        /// Uses ctor3. As with the stream overload, arg1 names the charset used to decode the
        /// file's bytes.
        /// </summary>
        public Scanner(java.io.File arg0, java.lang.String arg1):base(ctor3, arg0, arg1) {
        }

        public Scanner(java.io.File arg0):base(ctor4, arg0) {
        }

        /// <summary>
        /// Uses ctor5. A channel plus charset name, matching the descriptor registered for ctor5 in
        /// the static constructor.
        /// </summary>
        public Scanner(java.nio.channels.ReadableByteChannel arg0, java.lang.String arg1):base(ctor5, arg0, arg1) {
        }

        public Scanner(java.nio.channels.ReadableByteChannel arg0):base(ctor6, arg0) {
        }

        /// <summary>
        /// Uses ctor7. Java's Scanner(String) scans the characters of the string itself and does
        /// not open a file of that name. Use the File or Path overloads to read a file.
        /// </summary>
        public Scanner(java.lang.String arg0):base(ctor7, arg0) {
        }

        public Scanner(java.nio.file.Path arg0):base(ctor8, arg0) {
        }

        /// <summary>
        /// Uses ctor9. The Path overload with an explicit charset name, in the same argument order
        /// as its descriptor.
        /// </summary>
        public Scanner(java.nio.file.Path arg0, java.lang.String arg1):base(ctor9, arg0, arg1) {
        }

        /// <summary>
        /// Lets code inside this class pick any JConstructor and argument list directly. The args
        /// must match that constructor's descriptor in count, order and type.
        /// </summary>
        protected Scanner(JConstructor ctr, params object[] args):base (ctr, args) {
        }

        /// <summary>
        /// Wraps an existing Java object reference without calling a Java constructor. reset, skip,
        /// useDelimiter, useLocale and useRadix use this constructor to wrap the Scanner that Java
        /// returns.
        /// </summary>
        public Scanner(JObject other):base (other) {
        }

        /// <summary>
        /// Returns the class handle resolved in the static constructor. Reading it runs the static
        /// constructor first if it has not yet run.
        /// </summary>
        public static JClass JClass {
            get {
                return clazz;
            }
        }


        /// <summary>
        /// Java's Scanner does not support removal, so the Java side throws
        /// UnsupportedOperationException for this call.
        /// </summary>
        public void @remove() {
            remove_mid0.CallVoid(this, new object[0]);
        }

        /// <summary>
        /// Passes an empty argument array because the bound descriptor "()Z" takes no parameters.
        /// Java's hasNext does not consume input, but it may block while waiting for more input on
        /// a stream.
        /// </summary>
        public bool hasNext() {
            bool result = hasNext_mid1.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNext(java.lang.String arg0) {
            var result = hasNext_mid2.CallBoolean(this, arg0);
            return result;
        }

        public bool hasNext(java.util.regex.Pattern arg0) {
            var result = hasNext_mid3.CallBoolean(this, arg0);
            return result;
        }

        /// <summary>
        /// Java returns the next token only if it matches the pattern given as a string. Otherwise
        /// it throws and leaves the token unread.
        /// </summary>
        public java.lang.String next(java.lang.String arg0) {
            var result = new java.lang.String(next_mid4.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Bound to the "()Ljava/lang/Object;" descriptor, so the result is a java.lang.Object
        /// wrapper rather than a java.lang.String, even though Java's token is text.
        /// </summary>
        public java.lang.Object next() {
            var result = new java.lang.Object(next_mid5.CallObject(this, new object[0]));
            return result;
        }

        public java.lang.String next(java.util.regex.Pattern arg0) {
            var result = new java.lang.String(next_mid6.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Java's close also closes the underlying source if that source is Closeable. Java
        /// scanning calls made after close throw IllegalStateException.
        /// </summary>
        public void close() {
            close_mid8.CallVoid(this, new object[0]);
        }

        /// <summary>
        /// Java's reset restores the default delimiter, locale and radix. The returned reference is
        /// wrapped in a new C# Scanner object.
        /// </summary>
        public Scanner reset() {
            var result = new Scanner(reset_mid9.CallObject(this, new object[0]));
            return result;
        }

        /// <summary>
        /// Parsing follows the scanner's locale. For example, a token "1,5" reads as 1.5 only under
        /// a locale that uses a comma as the decimal separator.
        /// </summary>
        public double nextDouble() {
            double result = nextDouble_mid10.CallDouble(this, new object[0]);
            return result;
        }

        /// <summary>
        /// Uses the scanner's current radix, which is 10 unless useRadix changed it. For example,
        /// the token "42" yields 42.
        /// </summary>
        public int nextInt() {
            int result = nextInt_mid11.CallInt(this, new object[0]);
            return result;
        }

        /// <summary>
        /// arg0 is the radix for this call only. For example, the token "ff" with radix 16 yields
        /// 255. Java accepts radixes from 2 to 36.
        /// </summary>
        public int nextInt(int arg0) {
            var result = nextInt_mid12.CallInt(this, arg0);
            return result;
        }

        /// <summary>
        /// Java's skip matches the pattern at the current position, ignoring delimiters. It throws
        /// NoSuchElementException if the pattern does not match there.
        /// </summary>
        public Scanner skip(java.util.regex.Pattern arg0) {
            var result = new Scanner(skip_mid13.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Uses the string overload, which Java compiles into a pattern before skipping.
        /// </summary>
        public Scanner skip(java.lang.String arg0) {
            var result = new Scanner(skip_mid14.CallObject(this, arg0));
            return result;
        }

        public Locale locale() {
            var result = new Locale(locale_mid15.CallObject(this, new object[0]));
            return result;
        }

        public long nextLong() {
            long result = nextLong_mid16.CallLong(this, new object[0]);
            return result;
        }

        public long nextLong(int arg0) {
            var result = nextLong_mid17.CallLong(this, arg0);
            return result;
        }

        public bool nextBoolean() {
            bool result = nextBoolean_mid18.CallBoolean(this, new object[0]);
            return result;
        }

        public float nextFloat() {
            float result = nextFloat_mid19.CallFloat(this, new object[0]);
            return result;
        }

        /// <summary>
        /// Wraps the reference in MatchResultJNIImpl, a concrete wrapper type, even though the
        /// declared return type is MatchResult. Java throws IllegalStateException if the last
        /// scanning operation did not produce a match.
        /// </summary>
        public java.util.regex.MatchResult match() {
            var result = new java.util.regex.MatchResultJNIImpl(match_mid20.CallObject(this, new object[0]));
            return result;
        }

        /// <summary>
        /// Returns sbyte because the JNI descriptor "B" is Java's signed 8-bit byte. For example,
        /// "-128" fits, while Java rejects "128" as out of range.
        /// </summary>
        public sbyte nextByte() {
            sbyte result = nextByte_mid21.CallByte(this, new object[0]);
            return result;
        }

        public sbyte nextByte(int arg0) {
            var result = nextByte_mid22.CallByte(this, arg0);
            return result;
        }

        /// <summary>
        /// The value here is the one useRadix set or reset restored. Radix-less methods such as
        /// nextInt() and hasNextLong() use it.
        /// </summary>
        public int radix() {
            int result = radix_mid23.CallInt(this, new object[0]);
            return result;
        }

        public java.util.regex.Pattern delimiter() {
            var result = new java.util.regex.Pattern(delimiter_mid24.CallObject(this, new object[0]));
            return result;
        }

        /// <summary>
        /// Java's Scanner stores the last IOException thrown by its Readable source instead of
        /// rethrowing it, and this retrieves that stored exception.
        /// </summary>
        public java.io.IOException ioException() {
            var result = new java.io.IOException(ioException_mid25.CallObject(this, new object[0]));
            return result;
        }

        public java.lang.String findInLine(java.util.regex.Pattern arg0) {
            var result = new java.lang.String(findInLine_mid26.CallObject(this, arg0));
            return result;
        }

        public java.lang.String findInLine(java.lang.String arg0) {
            var result = new java.lang.String(findInLine_mid27.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// arg1 is the horizon in characters. In Java, 0 means no limit, and a negative value
        /// throws IllegalArgumentException.
        /// </summary>
        public java.lang.String findWithinHorizon(java.util.regex.Pattern arg0, int arg1) {
            var result = new java.lang.String(findWithinHorizon_mid28.CallObject(this, arg0, arg1));
            return result;
        }

        public java.lang.String findWithinHorizon(java.lang.String arg0, int arg1) {
            var result = new java.lang.String(findWithinHorizon_mid29.CallObject(this, arg0, arg1));
            return result;
        }

        /// <summary>
        /// Like the other hasNextX methods, this only checks whether the next token parses, without
        /// consuming it. A following nextBigDecimal reads that same token.
        /// </summary>
        public bool hasNextBigDecimal() {
            bool result = hasNextBigDecimal_mid30.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextBigInteger() {
            bool result = hasNextBigInteger_mid31.CallBoolean(this, new object[0]);
            return result;
        }

        /// <summary>
        /// arg0 is a radix for this check only. For example, "101" passes with radix 2, while "102"
        /// does not.
        /// </summary>
        public bool hasNextBigInteger(int arg0) {
            var result = hasNextBigInteger_mid32.CallBoolean(this, arg0);
            return result;
        }

        public bool hasNextBoolean() {
            bool result = hasNextBoolean_mid33.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextByte(int arg0) {
            var result = hasNextByte_mid34.CallBoolean(this, arg0);
            return result;
        }

        public bool hasNextByte() {
            bool result = hasNextByte_mid35.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextDouble() {
            bool result = hasNextDouble_mid36.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextFloat() {
            bool result = hasNextFloat_mid37.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextInt(int arg0) {
            var result = hasNextInt_mid38.CallBoolean(this, arg0);
            return result;
        }

        public bool hasNextInt() {
            bool result = hasNextInt_mid39.CallBoolean(this, new object[0]);
            return result;
        }

        /// <summary>
        /// Tests for any remaining line, including an empty one. This differs from hasNext, which
        /// looks for a token between delimiters.
        /// </summary>
        public bool hasNextLine() {
            bool result = hasNextLine_mid40.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextLong(int arg0) {
            var result = hasNextLong_mid41.CallBoolean(this, arg0);
            return result;
        }

        public bool hasNextLong() {
            bool result = hasNextLong_mid42.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextShort() {
            bool result = hasNextShort_mid43.CallBoolean(this, new object[0]);
            return result;
        }

        public bool hasNextShort(int arg0) {
            var result = hasNextShort_mid44.CallBoolean(this, arg0);
            return result;
        }

        public java.math.BigDecimal nextBigDecimal() {
            var result = new java.math.BigDecimal(nextBigDecimal_mid45.CallObject(this, new object[0]));
            return result;
        }

        public java.math.BigInteger nextBigInteger(int arg0) {
            var result = new java.math.BigInteger(nextBigInteger_mid46.CallObject(this, arg0));
            return result;
        }

        public java.math.BigInteger nextBigInteger() {
            var result = new java.math.BigInteger(nextBigInteger_mid47.CallObject(this, new object[0]));
            return result;
        }

        /// <summary>
        /// Returns the rest of the current line and moves past its line separator. For example,
        /// after nextInt reads "5" from "5\nabc", this call returns an empty string, and a second
        /// call returns "abc".
        /// </summary>
        public java.lang.String nextLine() {
            var result = new java.lang.String(nextLine_mid48.CallObject(this, new object[0]));
            return result;
        }

        /// <summary>
        /// arg0 is the radix, limited to Java's signed 16-bit range. For example, "7fff" with radix
        /// 16 yields 32767.
        /// </summary>
        public short nextShort(int arg0) {
            var result = nextShort_mid49.CallShort(this, arg0);
            return result;
        }

        public short nextShort() {
            short result = nextShort_mid50.CallShort(this, new object[0]);
            return result;
        }

        /// <summary>
        /// Java compiles the string into the delimiter pattern. The returned reference is wrapped
        /// in a new C# Scanner object, just as in useDelimiter(Pattern).
        /// </summary>
        public Scanner useDelimiter(java.lang.String arg0) {
            var result = new Scanner(useDelimiter_mid51.CallObject(this, arg0));
            return result;
        }

        public Scanner useDelimiter(java.util.regex.Pattern arg0) {
            var result = new Scanner(useDelimiter_mid52.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Changes the locale used by later numeric parsing, such as decimal and grouping
        /// separators, until reset or another useLocale call.
        /// </summary>
        public Scanner useLocale(Locale arg0) {
            var result = new Scanner(useLocale_mid53.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Sets the radix used by the radix-less integer methods. Java throws
        /// IllegalArgumentException for radixes outside 2 to 36.
        /// </summary>
        public Scanner useRadix(int arg0) {
            var result = new Scanner(useRadix_mid54.CallObject(this, arg0));
            return result;
        }

        /// <summary>
        /// Overrides the base toString by calling Java's Scanner.toString and wrapping the Java
        /// string it returns.
        /// </summary>
        public override java.lang.String toString() {
            var result = new java.lang.String(toString_mid55.CallObject(this, new object[0]));
            return result;
        }

        /// <summary>
        /// Runs once, before the first use of Scanner. The class lookup must come first because
        /// every handle below is resolved from clazz. Any exception thrown here surfaces as a
        /// TypeInitializationException whenever the type is used.
        /// </summary>
        static Scanner() {
            // JNI class names use slashes instead of dots, so "java/util/Scanner" names
            // java.util.Scanner.
            clazz = JClass.ForName("java/util/Scanner");
            // Constructors are looked up under a parameter descriptor only, since their JNI name
            // is fixed. "(Ljava/io/InputStream;)V" means one InputStream parameter.
            ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
            ctor1 = clazz.GetConstructor("(Ljava/lang/Readable;)V");
            ctor2 = clazz.GetConstructor("(Ljava/io/InputStream;Ljava/lang/String;)V");
            ctor3 = clazz.GetConstructor("(Ljava/io/File;Ljava/lang/String;)V");
            ctor4 = clazz.GetConstructor("(Ljava/io/File;)V");
            ctor5 = clazz.GetConstructor("(Ljava/nio/channels/ReadableByteChannel;Ljava/lang/String;)V");
            ctor6 = clazz.GetConstructor("(Ljava/nio/channels/ReadableByteChannel;)V");
            ctor7 = clazz.GetConstructor("(Ljava/lang/String;)V");
            ctor8 = clazz.GetConstructor("(Ljava/nio/file/Path;)V");
            ctor9 = clazz.GetConstructor("(Ljava/nio/file/Path;Ljava/lang/String;)V");
            // Methods are looked up by name plus descriptor, so overloads get separate handles.
            // For example, "(I)J" means one int parameter and a long return, as in nextLong_mid17.
            remove_mid0 = clazz.GetMethod("remove", "()V");
            hasNext_mid1 = clazz.GetMethod("hasNext", "()Z");
            hasNext_mid2 = clazz.GetMethod("hasNext", "(Ljava/lang/String;)Z");
            hasNext_mid3 = clazz.GetMethod("hasNext", "(Ljava/util/regex/Pattern;)Z");
            next_mid4 = clazz.GetMethod("next", "(Ljava/lang/String;)Ljava/lang/String;");
            next_mid5 = clazz.GetMethod("next", "()Ljava/lang/Object;");
            next_mid6 = clazz.GetMethod("next", "(Ljava/util/regex/Pattern;)Ljava/lang/String;");
            next_mid7 = clazz.GetMethod("next", "()Ljava/lang/String;");
            close_mid8 = clazz.GetMethod("close", "()V");
            reset_mid9 = clazz.GetMethod("reset", "()Ljava/util/Scanner;");
            nextDouble_mid10 = clazz.GetMethod("nextDouble", "()D");
            nextInt_mid11 = clazz.GetMethod("nextInt", "()I");
            nextInt_mid12 = clazz.GetMethod("nextInt", "(I)I");
            skip_mid13 = clazz.GetMethod("skip", "(Ljava/util/regex/Pattern;)Ljava/util/Scanner;");
            skip_mid14 = clazz.GetMethod("skip", "(Ljava/lang/String;)Ljava/util/Scanner;");
            locale_mid15 = clazz.GetMethod("locale", "()Ljava/util/Locale;");
            nextLong_mid16 = clazz.GetMethod("nextLong", "()J");
            nextLong_mid17 = clazz.GetMethod("nextLong", "(I)J");
            nextBoolean_mid18 = clazz.GetMethod("nextBoolean", "()Z");
            nextFloat_mid19 = clazz.GetMethod("nextFloat", "()F");
            match_mid20 = clazz.GetMethod("match", "()Ljava/util/regex/MatchResult;");
            nextByte_mid21 = clazz.GetMethod("nextByte", "()B");
            nextByte_mid22 = clazz.GetMethod("nextByte", "(I)B");
            radix_mid23 = clazz.GetMethod("radix", "()I");
            delimiter_mid24 = clazz.GetMethod("delimiter", "()Ljava/util/regex/Pattern;");
            ioException_mid25 = clazz.GetMethod("ioException", "()Ljava/io/IOException;");
            findInLine_mid26 = clazz.GetMethod("findInLine", "(Ljava/util/regex/Pattern;)Ljava/lang/String;");
            findInLine_mid27 = clazz.GetMethod("findInLine", "(Ljava/lang/String;)Ljava/lang/String;");
            findWithinHorizon_mid28 = clazz.GetMethod("findWithinHorizon", "(Ljava/util/regex/Pattern;I)Ljava/lang/String;");
            findWithinHorizon_mid29 = clazz.GetMethod("findWithinHorizon", "(Ljava/lang/String;I)Ljava/lang/String;");
            hasNextBigDecimal_mid30 = clazz.GetMethod("hasNextBigDecimal", "()Z");
            hasNextBigInteger_mid31 = clazz.GetMethod("hasNextBigInteger", "()Z");
            hasNextBigInteger_mid32 = clazz.GetMethod("hasNextBigInteger", "(I)Z");
            hasNextBoolean_mid33 = clazz.GetMethod("hasNextBoolean", "()Z");
            hasNextByte_mid34 = clazz.GetMethod("hasNextByte", "(I)Z");
            hasNextByte_mid35 = clazz.GetMethod("hasNextByte", "()Z");
            hasNextDouble_mid36 = clazz.GetMethod("hasNextDouble", "()Z");
            hasNextFloat_mid37 = clazz.GetMethod("hasNextFloat", "()Z");
            hasNextInt_mid38 = clazz.GetMethod("hasNextInt", "(I)Z");
            hasNextInt_mid39 = clazz.GetMethod("hasNextInt", "()Z");
            hasNextLine_mid40 = clazz.GetMethod("hasNextLine", "()Z");
            hasNextLong_mid41 = clazz.GetMethod("hasNextLong", "(I)Z");
            hasNextLong_mid42 = clazz.GetMethod("hasNextLong", "()Z");
            hasNextShort_mid43 = clazz.GetMethod("hasNextShort", "()Z");
            hasNextShort_mid44 = clazz.GetMethod("hasNextShort", "(I)Z");
            nextBigDecimal_mid45 = clazz.GetMethod("nextBigDecimal", "()Ljava/math/BigDecimal;");
            nextBigInteger_mid46 = clazz.GetMethod("nextBigInteger", "(I)Ljava/math/BigInteger;");
            nextBigInteger_mid47 = clazz.GetMethod("nextBigInteger", "()Ljava/math/BigInteger;");
            nextLine_mid48 = clazz.GetMethod("nextLine", "()Ljava/lang/String;");
            nextShort_mid49 = clazz.GetMethod("nextShort", "(I)S");
            nextShort_mid50 = clazz.GetMethod("nextShort", "()S");
            useDelimiter_mid51 = clazz.GetMethod("useDelimiter", "(Ljava/lang/String;)Ljava/util/Scanner;");
            useDelimiter_mid52 = clazz.GetMethod("useDelimiter", "(Ljava/util/regex/Pattern;)Ljava/util/Scanner;");
            useLocale_mid53 = clazz.GetMethod("useLocale", "(Ljava/util/Locale;)Ljava/util/Scanner;");
            useRadix_mid54 = clazz.GetMethod("useRadix", "(I)Ljava/util/Scanner;");
            toString_mid55 = clazz.GetMethod("toString", "()Ljava/lang/String;");
        }

        /// <summary>
        /// Set only in the static constructor and shared by all instances. Each handle's descriptor
        /// must agree with the Call variant and arguments its wrapper method uses.
        /// </summary>
        private static readonly JClass clazz;
        private static readonly JConstructor ctor0;
        private static readonly JConstructor ctor1;
        private static readonly JConstructor ctor2;
        private static readonly JConstructor ctor3;
        private static readonly JConstructor ctor4;
        private static readonly JConstructor ctor5;
        private static readonly JConstructor ctor6;
        private static readonly JConstructor ctor7;
        private static readonly JConstructor ctor8;
        private static readonly JConstructor ctor9;
        private static readonly JMethod remove_mid0;
        private static readonly JMethod hasNext_mid1;
        private static readonly JMethod hasNext_mid2;
        private static readonly JMethod hasNext_mid3;
        private static readonly JMethod next_mid4;
        private static readonly JMethod next_mid5;
        private static readonly JMethod next_mid6;
        private static readonly JMethod next_mid7;
        private static readonly JMethod close_mid8;
        private static readonly JMethod reset_mid9;
        private static readonly JMethod nextDouble_mid10;
        private static readonly JMethod nextInt_mid11;
        private static readonly JMethod nextInt_mid12;
        private static readonly JMethod skip_mid13;
        private static readonly JMethod skip_mid14;
        private static readonly JMethod locale_mid15;
        private static readonly JMethod nextLong_mid16;
        private static readonly JMethod nextLong_mid17;
        private static readonly JMethod nextBoolean_mid18;
        private static readonly JMethod nextFloat_mid19;
        private static readonly JMethod match_mid20;
        private static readonly JMethod nextByte_mid21;
        private static readonly JMethod nextByte_mid22;
        private static readonly JMethod radix_mid23;
        private static readonly JMethod delimiter_mid24;
        private static readonly JMethod ioException_mid25;
        private static readonly JMethod findInLine_mid26;
        private static readonly JMethod findInLine_mid27;
        private static readonly JMethod findWithinHorizon_mid28;
        private static readonly JMethod findWithinHorizon_mid29;
        private static readonly JMethod hasNextBigDecimal_mid30;
        private static readonly JMethod hasNextBigInteger_mid31;
        private static readonly JMethod hasNextBigInteger_mid32;
        private static readonly JMethod hasNextBoolean_mid33;
        private static readonly JMethod hasNextByte_mid34;
        private static readonly JMethod hasNextByte_mid35;
        private static readonly JMethod hasNextDouble_mid36;
        private static readonly JMethod hasNextFloat_mid37;
        private static readonly JMethod hasNextInt_mid38;
        private static readonly JMethod hasNextInt_mid39;
        private static readonly JMethod hasNextLine_mid40;
        private static readonly JMethod hasNextLong_mid41;
        private static readonly JMethod hasNextLong_mid42;
        private static readonly JMethod hasNextShort_mid43;
        private static readonly JMethod hasNextShort_mid44;
        private static readonly JMethod nextBigDecimal_mid45;
        private static readonly JMethod nextBigInteger_mid46;
        private static readonly JMethod nextBigInteger_mid47;
        private static readonly JMethod nextLine_mid48;
        private static readonly JMethod nextShort_mid49;
        private static readonly JMethod nextShort_mid50;
        private static readonly JMethod useDelimiter_mid51;
        private static readonly JMethod useDelimiter_mid52;
        private static readonly JMethod useLocale_mid53;
        private static readonly JMethod useRadix_mid54;
        private static readonly JMethod toString_mid55;
    }
}
