/*
 * Exposes the Java class java.nio.CharBuffer to C# through JNI handles from the Caffeine library.
 * The class handle is resolved once when the type initializes, and a method handle is then looked
 * up for each Java overload by name and JNI descriptor. Wrappers such as compareTo, charAt,
 * length, read, equals, toString, hashCode, array, arrayOffset and hasArray call the matching
 * handle with this object as the Java receiver and convert the result into a C# or wrapper type.
 * Concrete buffer behaviour such as get, put, slice and order is left abstract for subclasses.
 */
using System;
using Caffeine;
using Caffeine.Jni;

namespace java.nio
{
	// abstract
	public abstract class CharBuffer : Buffer, java.lang.Comparable, java.lang.Appendable, java.lang.CharSequence, java.lang.Readable
	{
		/// <summary>
		/// C# runs static field initializers in textual order, so this field must stay above the
		/// handle lookups below, which all call into it. The new modifier hides the handle that
		/// Buffer declares, so lookups here resolve against CharBuffer rather than its base class.
		/// </summary>
		private static new readonly JClass clazz = JClass.ForName("java/nio/CharBuffer");

		// Methods
		private static readonly JMethod get_mid0 = clazz.GetMethod("get", "(I)C");
		/// <summary>
		/// In a JNI descriptor, the part in parentheses lists the parameter types and the part
		/// after it is the return type. "()C" is the relative get that takes nothing and returns a
		/// char, while "(I)C" above takes an absolute int index.
		/// </summary>
		private static readonly JMethod get_mid1 = clazz.GetMethod("get", "()C");
		/// <summary>
		/// "[C" denotes a Java char[], so this descriptor is get(char[], int, int), which returns
		/// the buffer itself.
		/// </summary>
		private static readonly JMethod get_mid2 = clazz.GetMethod("get", "([CII)Ljava/nio/CharBuffer;");
		private static readonly JMethod get_mid3 = clazz.GetMethod("get", "([C)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid4 = clazz.GetMethod("put", "([C)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid5 = clazz.GetMethod("put", "(C)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid6 = clazz.GetMethod("put", "(Ljava/nio/CharBuffer;)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid7 = clazz.GetMethod("put", "(IC)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid8 = clazz.GetMethod("put", "([CII)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid9 = clazz.GetMethod("put", "(Ljava/lang/String;)Ljava/nio/CharBuffer;");
		private static readonly JMethod put_mid10 = clazz.GetMethod("put", "(Ljava/lang/String;II)Ljava/nio/CharBuffer;");
		private static readonly JMethod append_mid11 = clazz.GetMethod("append", "(C)Ljava/nio/CharBuffer;");
		private static readonly JMethod append_mid12 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/nio/CharBuffer;");
		private static readonly JMethod append_mid13 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/nio/CharBuffer;");
		/// <summary>
		/// JNI matches the whole descriptor, including the return type. The Appendable-returning
		/// append forms therefore need their own handles, separate from the CharBuffer-returning
		/// forms above.
		/// </summary>
		private static readonly JMethod append_mid14 = clazz.GetMethod("append", "(C)Ljava/lang/Appendable;");
		private static readonly JMethod append_mid15 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;II)Ljava/lang/Appendable;");
		private static readonly JMethod append_mid16 = clazz.GetMethod("append", "(Ljava/lang/CharSequence;)Ljava/lang/Appendable;");
		private static readonly JMethod compareTo_mid17 = clazz.GetMethod("compareTo", "(Ljava/nio/CharBuffer;)I");
		private static readonly JMethod compareTo_mid18 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
		private static readonly JMethod charAt_mid19 = clazz.GetMethod("charAt", "(I)C");
		private static readonly JMethod length_mid20 = clazz.GetMethod("length", "()I");
		private static readonly JMethod subSequence_mid21 = clazz.GetMethod("subSequence", "(II)Ljava/nio/CharBuffer;");
		/// <summary>
		/// Same name and parameters as the handle above but a different return type, so it gets a
		/// separate lookup.
		/// </summary>
		private static readonly JMethod subSequence_mid22 = clazz.GetMethod("subSequence", "(II)Ljava/lang/CharSequence;");
		/// <summary>
		/// Java's static factories have to be resolved with GetStaticMethod, not GetMethod, so the
		/// handle is bound to the class rather than to an instance.
		/// </summary>
		private static readonly JMethod wrap_mid23 = clazz.GetStaticMethod("wrap", "([C)Ljava/nio/CharBuffer;");
		private static readonly JMethod wrap_mid24 = clazz.GetStaticMethod("wrap", "(Ljava/lang/CharSequence;II)Ljava/nio/CharBuffer;");
		private static readonly JMethod wrap_mid25 = clazz.GetStaticMethod("wrap", "([CII)Ljava/nio/CharBuffer;");
		private static readonly JMethod wrap_mid26 = clazz.GetStaticMethod("wrap", "(Ljava/lang/CharSequence;)Ljava/nio/CharBuffer;");
		private static readonly JMethod read_mid27 = clazz.GetMethod("read", "(Ljava/nio/CharBuffer;)I");
		private static readonly JMethod allocate_mid28 = clazz.GetStaticMethod("allocate", "(I)Ljava/nio/CharBuffer;");
		private static readonly JMethod duplicate_mid29 = clazz.GetMethod("duplicate", "()Ljava/nio/CharBuffer;");
		private static readonly JMethod asReadOnlyBuffer_mid30 = clazz.GetMethod("asReadOnlyBuffer", "()Ljava/nio/CharBuffer;");
		private static readonly JMethod compact_mid31 = clazz.GetMethod("compact", "()Ljava/nio/CharBuffer;");
		private static readonly JMethod order_mid32 = clazz.GetMethod("order", "()Ljava/nio/ByteOrder;");
		private static readonly JMethod slice_mid33 = clazz.GetMethod("slice", "()Ljava/nio/CharBuffer;");
		private static readonly JMethod equals_mid34 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
		private static readonly JMethod toString_mid35 = clazz.GetMethod("toString", "()Ljava/lang/String;");
		private static readonly JMethod hashCode_mid36 = clazz.GetMethod("hashCode", "()I");
		private static readonly JMethod array_mid37 = clazz.GetMethod("array", "()[C");
		private static readonly JMethod array_mid38 = clazz.GetMethod("array", "()Ljava/lang/Object;");
		private static readonly JMethod arrayOffset_mid39 = clazz.GetMethod("arrayOffset", "()I");
		private static readonly JMethod hasArray_mid40 = clazz.GetMethod("hasArray", "()Z");
		private static readonly JMethod isDirect_mid41 = clazz.GetMethod("isDirect", "()Z");

		// Constructors
		protected CharBuffer(JConstructor ctr, params object[] args) : base(ctr, args) { }

		/// <summary>
		/// Wraps a Java object reference that already exists; no Java constructor is run.
		/// </summary>
		public CharBuffer(JObject other) : base(other) { }

		// Properties
		public static new JClass JClass { get { return clazz; } }

		// Methods
		public virtual CharBuffer get(char[] /*char[]*/ arg0, int /*int*/ arg1, int /*int*/ arg2)
		{
			return this;
		}

		public virtual CharBuffer get(char[] /*char[]*/ arg0)
		{
			return this;
		}

		public CharBuffer put(char[] /*char[]*/ arg0)
		{
			return this;
		}

		public virtual CharBuffer put(CharBuffer /*CharBuffer*/ arg0)
		{
			return this;
		}

		public virtual CharBuffer put(char[] /*char[]*/ arg0, int /*int*/ arg1, int /*int*/ arg2)
		{
			return this;
		}

		public CharBuffer put(java.lang.String /*String*/ arg0)
		{
			return this;
		}

		public virtual CharBuffer put(java.lang.String /*String*/ arg0, int /*int*/ arg1, int /*int*/ arg2)
		{
			return this;
		}

		public virtual java.lang.Appendable append(char /*char*/ arg0)
		{
			return this;
		}

		public virtual java.lang.Appendable append(java.lang.CharSequence /*CharSequence*/ arg0)
		{
			return this;
		}

		public virtual java.lang.Appendable append(java.lang.CharSequence /*CharSequence*/ arg0, int /*int*/ arg1, int /*int*/ arg2)
		{
			return this;
		}

		public virtual int compareTo(CharBuffer /*CharBuffer*/ arg0)
		{
			// The handle is invoked with this as the Java receiver and arg0 as its only argument.
			// Following the Comparable contract, a negative result means this buffer orders first,
			// zero means equal, and a positive result means it orders after.
			int /*int*/ result = compareTo_mid17.CallInt(this, arg0);
			return result;
		}

		public virtual int compareTo(java.lang.Object /*Object*/ arg0)
		{
			// Goes through the Object-typed overload, so Java picks the comparison from the
			// runtime type of arg0.
			int /*int*/ result = compareTo_mid18.CallInt(this, arg0);
			return result;
		}

		public char charAt(int /*int*/ arg0)
		{
			// arg0 is read relative to the buffer's current position on the Java side, so the same
			// index can give different chars after a relative get or put.
			char /*char*/ result = charAt_mid19.CallChar(this, arg0);
			return result;
		}

		public int length()
		{
			// The count comes from the Java object, so it tracks position and limit changes made
			// through any reference to the same buffer.
			int /*int*/ result = length_mid20.CallInt(this);
			return result;
		}

		public static CharBuffer wrap(char[] /*char[]*/ arg0)
		{
			return null;
		}

		public static CharBuffer wrap(java.lang.CharSequence /*CharSequence*/ arg0, int /*int*/ arg1, int /*int*/ arg2)
		{
			return null;
		}

		public static CharBuffer wrap(char[] /*char[]*/ arg0, int /*int*/ arg1, int /*int*/ arg2)
		{
			return null;
		}

		public static CharBuffer wrap(java.lang.CharSequence /*CharSequence*/ arg0)
		{
			return null;
		}

		public virtual int read(CharBuffer /*CharBuffer*/ arg0)
		{
			// Java copies chars from this buffer into arg0 and returns how many were moved.
			int /*int*/ result = read_mid27.CallInt(this, arg0);
			return result;
		}

		public override bool equals(java.lang.Object /*Object*/ arg0)
		{
			bool /*boolean*/ result = equals_mid34.CallBoolean(this, arg0);
			return result;
		}

		public override java.lang.String toString()
		{
			// The raw reference returned by the call is wrapped in a java.lang.String proxy before
			// it is handed back.
			java.lang.String /*String*/ result = new java.lang.String(toString_mid35.CallObject(this));
			return result;
		}

		public override int hashCode()
		{
			int /*int*/ result = hashCode_mid36.CallInt(this);
			return result;
		}

		public sealed override java.lang.Object array()
		{
			// The "()[C" handle is used, and its reference is viewed as a JCharArray. It is then
			// wrapped as java.lang.Object so the method can satisfy the Object return type of the
			// override it seals.
			JCharArray result = new JCharArray(array_mid37.CallObject(this));
			return new java.lang.Object(result);
		}

		public sealed override int arrayOffset()
		{
			// The offset gives the index in the backing array that corresponds to position zero of
			// this buffer; it is meaningful only when hasArray is true.
			int /*int*/ result = arrayOffset_mid39.CallInt(this);
			return result;
		}

		public sealed override bool hasArray()
		{
			// Callers should check this before using array or arrayOffset.
			bool /*boolean*/ result = hasArray_mid40.CallBoolean(this);
			return result;
		}

		public static CharBuffer allocate(int /*int*/ arg0)
		{
			return null;
		}

		/// <summary>
		/// The members from here to the end carry no body here, so every concrete subclass must
		/// supply each of them.
		/// </summary>
		public abstract override bool isDirect();
		public abstract char get(int /*int*/ arg0);
		public abstract char get();
		public abstract CharBuffer put(char /*char*/ arg0);
		public abstract CharBuffer put(int /*int*/ arg0, char /*char*/ arg1);
		public abstract java.lang.CharSequence subSequence(int /*int*/ arg0, int /*int*/ arg1);
		public abstract CharBuffer duplicate();
		public abstract CharBuffer asReadOnlyBuffer();
		public abstract CharBuffer compact();
		public abstract ByteOrder order();
		public abstract CharBuffer slice();
	}
}
