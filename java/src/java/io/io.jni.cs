/*
 * Wraps three java.io classes so C# code can drive the Java objects through JNI. Each class looks
 * up its Java class by slash-separated name in a static constructor. It then stores one
 * constructor or method handle per member, found by name and JNI descriptor. C# runs that static
 * constructor before the first instance is made or any static member is used, so every handle is
 * set before a member calls it. Each C# method forwards to its handle with this as the Java
 * receiver, returning a primitive unchanged or wrapping a returned reference in a new C# wrapper.
 */
namespace java.io {
	public class WriteAbortedException : ObjectStreamException {
		/// <summary>
		/// Java class handle for WriteAbortedException, resolved once and shared by every instance;
		/// the JClass property exposes it, and all constructor and method lookups below are made on
		/// it.
		/// </summary>
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		private static readonly Caffeine.Jni.JConstructor ctor0;
		/// <summary>
		/// Creates a new Java object through ctor0, whose descriptor takes a String then an
		/// Exception, so arg0 and arg1 are passed in that order.
		/// </summary>
		public WriteAbortedException(java.lang.String arg0, java.lang.Exception arg1) : base(ctor0, arg0, arg1) {}
		
		/// <summary>
		/// Lets a subclass invoke some other Java constructor with its own argument list, forwarded
		/// to the base as given.
		/// </summary>
		protected WriteAbortedException(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		/// <summary>
		/// Adopts a Java object that already exists instead of constructing one, for example a
		/// reference returned by another JNI call.
		/// </summary>
		public WriteAbortedException(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		#region Properties
		
		#endregion
		
		#region Methods
		
		private static readonly Caffeine.Jni.JMethod getCause_mid0;
		public override java.lang.Throwable getCause() {
			// The returned reference is wrapped as a plain Throwable, so the C# type is Throwable
			// even when the Java cause is of a subclass.
			return new java.lang.Throwable(getCause_mid0.CallObject(this)); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod getMessage_mid1;
		public override java.lang.String getMessage() {
			return new java.lang.String(getMessage_mid1.CallObject(this)); //@generate end
		}
		
		#endregion
		
		static WriteAbortedException() {
			// Resolved first, since every GetConstructor and GetMethod call below is made on
			// clazz.
			clazz = Caffeine.Jni.JClass.ForName("java/io/WriteAbortedException");
			
			//@generate start
			ctor0 = clazz.GetConstructor("(Ljava/lang/String;Ljava/lang/Exception;)V");
			
			// Descriptors list parameter types in parentheses and then the return type:
			// ()Ljava/lang/Throwable; means no arguments and an object result of that class.
			getCause_mid0 = clazz.GetMethod("getCause", "()Ljava/lang/Throwable;");
			getMessage_mid1 = clazz.GetMethod("getMessage", "()Ljava/lang/String;");
			//@generate end
		}
	}
	
	/// <summary>
	/// The TT_ fields are plain C# values set in the static constructor, so results of nextToken
	/// can be compared with them without a JNI call.
	/// </summary>
	public class StreamTokenizer : java.lang.Object {
		private static readonly Caffeine.Jni.JClass clazz;
		public static readonly int TT_EOF;
		public static readonly int TT_EOL;
		public static readonly int TT_NUMBER;
		public static readonly int TT_WORD;
		
		#region Constructors
		
		private static readonly Caffeine.Jni.JConstructor ctor0;
		/// <summary>
		/// The C# overload picks the Java constructor: a Reader goes through ctor0 and an
		/// InputStream through ctor1.
		/// </summary>
		public StreamTokenizer(Reader arg0) : base(ctor0, arg0) {}
		
		private static readonly Caffeine.Jni.JConstructor ctor1;
		public StreamTokenizer(InputStream arg0) : base(ctor1, arg0) {}
		
		protected StreamTokenizer(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		public StreamTokenizer(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		#region Properties
		
		#endregion
		
		#region Methods
		
		private static readonly Caffeine.Jni.JMethod nextToken_mid0;
		public virtual int nextToken() {
			// Returns the Java method's int unchanged; callers compare it with the TT_ fields.
			return nextToken_mid0.CallInt(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod pushBack_mid1;
		public virtual void pushBack() {
			pushBack_mid1.CallVoid(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod quoteChar_mid2;
		public virtual void quoteChar(int arg0) {
			quoteChar_mid2.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod commentChar_mid3;
		public virtual void commentChar(int arg0) {
			commentChar_mid3.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod lineno_mid4;
		public virtual int lineno() {
			return lineno_mid4.CallInt(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod lowerCaseMode_mid5;
		public virtual void lowerCaseMode(bool arg0) {
			lowerCaseMode_mid5.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod ordinaryChar_mid6;
		public virtual void ordinaryChar(int arg0) {
			ordinaryChar_mid6.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod resetSyntax_mid7;
		public virtual void resetSyntax() {
			resetSyntax_mid7.CallVoid(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod slashSlashComments_mid8;
		public virtual void slashSlashComments(bool arg0) {
			slashSlashComments_mid8.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod slashStarComments_mid9;
		public virtual void slashStarComments(bool arg0) {
			slashStarComments_mid9.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod whitespaceChars_mid10;
		public virtual void whitespaceChars(int arg0, int arg1) {
			// arg0 and arg1 go over as the two ints of the (II)V descriptor, the low and high ends
			// of a character range in the Java method.
			whitespaceChars_mid10.CallVoid(this, arg0, arg1); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod wordChars_mid11;
		public virtual void wordChars(int arg0, int arg1) {
			wordChars_mid11.CallVoid(this, arg0, arg1); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod eolIsSignificant_mid12;
		public virtual void eolIsSignificant(bool arg0) {
			eolIsSignificant_mid12.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod ordinaryChars_mid13;
		public virtual void ordinaryChars(int arg0, int arg1) {
			ordinaryChars_mid13.CallVoid(this, arg0, arg1); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod parseNumbers_mid14;
		public virtual void parseNumbers() {
			parseNumbers_mid14.CallVoid(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod toString_mid15;
		public override java.lang.String toString() {
			return new java.lang.String(toString_mid15.CallObject(this)); //@generate end
		}
		
		#endregion
		
		static StreamTokenizer() {
			clazz = Caffeine.Jni.JClass.ForName("java/io/StreamTokenizer");
			// Assigned from literals rather than read from the Java fields, so comparisons with
			// nextToken results hold only while these equal the Java constants.
			TT_EOF = -1;
			TT_EOL = 10;
			TT_NUMBER = -2;
			TT_WORD = -3;
			
			//@generate start
			ctor0 = clazz.GetConstructor("(Ljava/io/Reader;)V");
			ctor1 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
			
			// Lookup order does not matter; each name and descriptor pair must name an existing
			// Java method, e.g. (Z)V for one boolean argument and no result.
			nextToken_mid0 = clazz.GetMethod("nextToken", "()I");
			pushBack_mid1 = clazz.GetMethod("pushBack", "()V");
			quoteChar_mid2 = clazz.GetMethod("quoteChar", "(I)V");
			commentChar_mid3 = clazz.GetMethod("commentChar", "(I)V");
			lineno_mid4 = clazz.GetMethod("lineno", "()I");
			lowerCaseMode_mid5 = clazz.GetMethod("lowerCaseMode", "(Z)V");
			ordinaryChar_mid6 = clazz.GetMethod("ordinaryChar", "(I)V");
			resetSyntax_mid7 = clazz.GetMethod("resetSyntax", "()V");
			slashSlashComments_mid8 = clazz.GetMethod("slashSlashComments", "(Z)V");
			slashStarComments_mid9 = clazz.GetMethod("slashStarComments", "(Z)V");
			whitespaceChars_mid10 = clazz.GetMethod("whitespaceChars", "(II)V");
			wordChars_mid11 = clazz.GetMethod("wordChars", "(II)V");
			eolIsSignificant_mid12 = clazz.GetMethod("eolIsSignificant", "(Z)V");
			ordinaryChars_mid13 = clazz.GetMethod("ordinaryChars", "(II)V");
			parseNumbers_mid14 = clazz.GetMethod("parseNumbers", "()V");
			toString_mid15 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			//@generate end
		}
	}
	
	/// <summary>
	/// Overrides the Writer members, so calls made through a Writer reference also reach the Java
	/// pipe.
	/// </summary>
	public class PipedWriter : Writer {
		private static readonly Caffeine.Jni.JClass clazz;
		
		#region Constructors
		
		private static readonly Caffeine.Jni.JConstructor ctor0;
		/// <summary>
		/// ctor0 creates a writer already joined to the given PipedReader; the parameterless
		/// overload below uses ctor1 and leaves joining to a later connect call.
		/// </summary>
		public PipedWriter(PipedReader arg0) : base(ctor0, arg0) {}
		
		private static readonly Caffeine.Jni.JConstructor ctor1;
		public PipedWriter() : base(ctor1) {}
		
		protected PipedWriter(Caffeine.Jni.JConstructor ctr, params object[] args) : base(ctr, args) {}
		
		public PipedWriter(Caffeine.Jni.JObject other) : base(other) {}
		
		#endregion
		
		#region Static Properties
		
		public static Caffeine.Jni.JClass JClass {
			get {
				return clazz;
			}
		}
		
		#endregion
		
		#region Properties
		
		#endregion
		
		#region Methods
		
		private static readonly Caffeine.Jni.JMethod connect_mid0;
		public virtual void connect(PipedReader arg0) {
			connect_mid0.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod write_mid1;
		public override void write(int arg0) {
			write_mid1.CallVoid(this, arg0); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod write_mid2;
		/// <summary>
		/// Passes the array with an offset and a count, as Java's Writer.write(char[], int, int)
		/// takes them.
		/// </summary>
		public override void write(char[] arg0, int arg1, int arg2) {
			write_mid2.CallVoid(this, arg0, arg1, arg2); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod close_mid3;
		public override void close() {
			close_mid3.CallVoid(this); //@generate end
		}
		
		private static readonly Caffeine.Jni.JMethod flush_mid4;
		public override void flush() {
			flush_mid4.CallVoid(this); //@generate end
		}
		
		#endregion
		
		static PipedWriter() {
			clazz = Caffeine.Jni.JClass.ForName("java/io/PipedWriter");
			
			//@generate start
			ctor0 = clazz.GetConstructor("(Ljava/io/PipedReader;)V");
			ctor1 = clazz.GetConstructor("()V");

			connect_mid0 = clazz.GetMethod("connect", "(Ljava/io/PipedReader;)V");
			write_mid1 = clazz.GetMethod("write", "(I)V");
			// The two Java overloads named write are told apart only by descriptor: (I)V for a
			// single character code and ([CII)V for an array slice.
			write_mid2 = clazz.GetMethod("write", "([CII)V");
			close_mid3 = clazz.GetMethod("close", "()V");
			flush_mid4 = clazz.GetMethod("flush", "()V");
			//@generate end
		}
	}
}
