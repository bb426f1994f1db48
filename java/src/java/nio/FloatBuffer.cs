/*
 * Exposes a Java FloatBuffer object to C# through the Caffeine.Jni bridge. The static constructor
 * looks up the Java class and one JMethod handle per overload, each identified by name and JNI
 * type descriptor. The delegating members then call those handles on the wrapped Java object,
 * passing arguments in an object array and converting results to C# values or wrapper types.
 * Element access, duplication, slicing, compaction and byte order are abstract here, while
 * comparison, equality, hashing, text and backing-array queries are forwarded to Java.
 */
using System;
using Caffeine.Jni;

namespace java.nio
{
	public abstract class FloatBuffer : Buffer, java.lang.Comparable
	{
		/// <summary>
		/// The class handle is resolved once in the static constructor; every method handle below
		/// is looked up on it.
		/// </summary>
		private static readonly JClass clazz;
		
		/// <summary>
		/// The numeric suffix only tells apart overloads that share a name; the descriptor paired
		/// with each handle in the static constructor decides which Java overload it calls.
		/// </summary>
		private static readonly JMethod get_mid0;
		private static readonly JMethod get_mid1;
		private static readonly JMethod get_mid2;
		private static readonly JMethod get_mid3;
		private static readonly JMethod put_mid4;
		private static readonly JMethod put_mid5;
		private static readonly JMethod put_mid6;
		private static readonly JMethod put_mid7;
		private static readonly JMethod put_mid8;
		private static readonly JMethod compareTo_mid9;
		private static readonly JMethod compareTo_mid10;
		private static readonly JMethod wrap_mid11;
		private static readonly JMethod wrap_mid12;
		private static readonly JMethod allocate_mid13;
		private static readonly JMethod duplicate_mid14;
		private static readonly JMethod asReadOnlyBuffer_mid15;
		private static readonly JMethod compact_mid16;
		private static readonly JMethod order_mid17;
		private static readonly JMethod slice_mid18;
		private static readonly JMethod equals_mid19;
		private static readonly JMethod toString_mid20;
		private static readonly JMethod hashCode_mid21;
		private static readonly JMethod array_mid22;
		private static readonly JMethod array_mid23;
		private static readonly JMethod arrayOffset_mid24;
		private static readonly JMethod hasArray_mid25;
		private static readonly JMethod isDirect_mid26;
		
		static FloatBuffer()
		{
			clazz = JClass.ForName("java/nio/FloatBuffer");
			
			// Descriptors use JNI notation: ([FII)Ljava/nio/FloatBuffer; takes a float array and
			// two ints and returns a FloatBuffer, while ()F takes nothing and returns a float.
			get_mid0 = clazz.GetMethod("get", "([FII)Ljava/nio/FloatBuffer;");
			get_mid1 = clazz.GetMethod("get", "([F)Ljava/nio/FloatBuffer;");
			get_mid2 = clazz.GetMethod("get", "()F");
			get_mid3 = clazz.GetMethod("get", "(I)F");
			put_mid4 = clazz.GetMethod("put", "([F)Ljava/nio/FloatBuffer;");
			put_mid5 = clazz.GetMethod("put", "([FII)Ljava/nio/FloatBuffer;");
			put_mid6 = clazz.GetMethod("put", "(IF)Ljava/nio/FloatBuffer;");
			put_mid7 = clazz.GetMethod("put", "(Ljava/nio/FloatBuffer;)Ljava/nio/FloatBuffer;");
			put_mid8 = clazz.GetMethod("put", "(F)Ljava/nio/FloatBuffer;");
			// compareTo is bound twice, once with an Object parameter for the raw Comparable
			// interface and once with a FloatBuffer parameter; C# overload resolution on the
			// argument type picks the handle.
			compareTo_mid9 = clazz.GetMethod("compareTo", "(Ljava/lang/Object;)I");
			compareTo_mid10 = clazz.GetMethod("compareTo", "(Ljava/nio/FloatBuffer;)I");
			// wrap and allocate are static in Java, so they are resolved with GetStaticMethod
			// instead of GetMethod.
			wrap_mid11 = clazz.GetStaticMethod("wrap", "([FII)Ljava/nio/FloatBuffer;");
			wrap_mid12 = clazz.GetStaticMethod("wrap", "([F)Ljava/nio/FloatBuffer;");
			allocate_mid13 = clazz.GetStaticMethod("allocate", "(I)Ljava/nio/FloatBuffer;");
			duplicate_mid14 = clazz.GetMethod("duplicate", "()Ljava/nio/FloatBuffer;");
			asReadOnlyBuffer_mid15 = clazz.GetMethod("asReadOnlyBuffer", "()Ljava/nio/FloatBuffer;");
			compact_mid16 = clazz.GetMethod("compact", "()Ljava/nio/FloatBuffer;");
			order_mid17 = clazz.GetMethod("order", "()Ljava/nio/ByteOrder;");
			slice_mid18 = clazz.GetMethod("slice", "()Ljava/nio/FloatBuffer;");
			equals_mid19 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
			toString_mid20 = clazz.GetMethod("toString", "()Ljava/lang/String;");
			hashCode_mid21 = clazz.GetMethod("hashCode", "()I");
			array_mid22 = clazz.GetMethod("array", "()[F");
			array_mid23 = clazz.GetMethod("array", "()Ljava/lang/Object;");
			arrayOffset_mid24 = clazz.GetMethod("arrayOffset", "()I");
			hasArray_mid25 = clazz.GetMethod("hasArray", "()Z");
			isDirect_mid26 = clazz.GetMethod("isDirect", "()Z");
		}
		
		/// <summary>
		/// Lets subclass wrappers create a new Java object by passing a constructor handle and its
		/// arguments up to Buffer.
		/// </summary>
		protected FloatBuffer (JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public static JClass JClass { get { return clazz; } }
		
		public FloatBuffer (JObject other) : base (other)
		{
		}
		
		public abstract float get ();
		
		public abstract float get (int arg0);
		
		public abstract FloatBuffer put (int arg0, float arg1);
		
		public abstract FloatBuffer put (float arg0);
		
		public abstract FloatBuffer duplicate ();
		
		public abstract FloatBuffer asReadOnlyBuffer ();
		
		public abstract FloatBuffer compact ();
		
		public abstract ByteOrder order ();
		
		public abstract FloatBuffer slice ();
		
		/// <summary>
		/// Declared both abstract and override, so it replaces the inherited Buffer.isDirect and
		/// every concrete subclass must implement it.
		/// </summary>
		public abstract override bool isDirect ();
		
		public virtual FloatBuffer get (float[] arg0, int arg1, int arg2)
		{
			return this;
		}
		
		public virtual FloatBuffer get (float[] arg0)
		{
			return this;
		}
		
		public FloatBuffer put (float[] arg0)
		{
			return this;
		}
		
		public virtual FloatBuffer put (float[] arg0, int arg1, int arg2)
		{
			return this;
		}
		
		public virtual FloatBuffer put (FloatBuffer arg0)
		{
			return this;
		}
		
		/// <summary>
		/// The int from Java is returned unchanged: negative, zero or positive.
		/// </summary>
		public virtual int compareTo (java.lang.Object arg0)
		{
			return compareTo_mid9.CallInt (this, new object[] {arg0});
		}
		
		public virtual int compareTo (FloatBuffer arg0)
		{
			return compareTo_mid10.CallInt (this, new object[] {arg0});
		}
		
		public static FloatBuffer wrap (float[] arg0, int arg1, int arg2)
		{
			return null;
		}
		
		public static FloatBuffer wrap (float[] arg0)
		{
			return null;
		}
		
		public static FloatBuffer allocate (int arg0)
		{
			return null;
		}
		
		/// <summary>
		/// Equality and hashing are decided by the Java object, so two distinct C# wrappers can
		/// compare equal.
		/// </summary>
		public override bool equals(java.lang.Object arg0)
		{
			return equals_mid19.CallBoolean (this, new object[] {arg0});
		}
		
		public override java.lang.String toString()
		{
			return new java.lang.String (toString_mid20.CallObject (this, new object[0]));
		}
		
		public override int hashCode()
		{
			return hashCode_mid21.CallInt (this, new object[0]);
		}
		
		/// <summary>
		/// Sealed, so subclasses cannot change how the backing array is reached; the Java float[]
		/// reference is returned wrapped as a plain java.lang.Object.
		/// </summary>
		public override sealed java.lang.Object array()
		{
			JObject result = array_mid22.CallObject (this, new object[0]);
			new JFloatArray (result);
			return new java.lang.Object (result);
		}
		
		/// <summary>
		/// Index in the backing array of this buffer's first element, as reported by Java.
		/// </summary>
		public override sealed int arrayOffset()
		{
			return arrayOffset_mid24.CallInt (this, new object[0]);
		}
		
		public override sealed bool hasArray()
		{
			return hasArray_mid25.CallBoolean (this, new object[0]);
		}
	}
}
