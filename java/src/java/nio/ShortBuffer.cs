/*
 * Wraps the Java ShortBuffer, a buffer of 16-bit elements, on top of the Buffer wrapper. Some
 * members forward to Java through method ids looked up by descriptor on clazz. Others are left
 * abstract for concrete subclasses, and isDirect is made abstract again. Members Buffer leaves
 * abstract, such as array, arrayOffset and hasArray, are overridden and sealed here using the
 * ShortBuffer ids. Each id field reads clazz during static initialization, so clazz must stay
 * first.
 */
using System;

namespace java.nio {

	/// <java-name>
	/// java/nio/ShortBuffer
	/// </java-name>
	public abstract partial class ShortBuffer : global::java.nio.Buffer, global::java.lang.Comparable {
		
		/// <internal>
		/// Lazy-loaded reference class of ShortBuffer.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/nio/ShortBuffer");
		
		/// <summary>
		/// Hides Buffer.JClass so that this type reports java/nio/ShortBuffer.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Constructor chain used by subclasses to create a new Java object with their own
		/// constructor id.
		/// </summary>
		protected ShortBuffer (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		/// <summary>
		/// Wraps an existing Java ShortBuffer reference through the base constructor.
		/// </summary>
		public ShortBuffer (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <java-name>
		/// get
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod get_mid0 = clazz.GetMethod ("get", "([SII)Ljava/nio/ShortBuffer;");
		public virtual global::java.nio.ShortBuffer get (short[] arg0, int arg1, int arg2)
		{
			return this;
		}
		
		/// <java-name>
		/// get
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod get_mid1 = clazz.GetMethod ("get", "([S)Ljava/nio/ShortBuffer;");
		public virtual global::java.nio.ShortBuffer get (short[] arg0)
		{
			return this;
		}
		
		/// <java-name>
		/// get
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod get_mid2 = clazz.GetMethod ("get", "()S");
		/// <summary>
		/// A relative read: in Java it returns the element at position and then advances position
		/// by one.
		/// </summary>
		public abstract short get ();
		
		/// <java-name>
		/// get
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod get_mid3 = clazz.GetMethod ("get", "(I)S");
		/// <summary>
		/// An absolute read at the given index; the position does not change.
		/// </summary>
		public abstract short get (int arg0);
		
		/// <java-name>
		/// put
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod put_mid4 = clazz.GetMethod ("put", "([S)Ljava/nio/ShortBuffer;");
		public global::java.nio.ShortBuffer put (short[] arg0)
		{
			return this;
		}
		
		/// <java-name>
		/// put
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod put_mid5 = clazz.GetMethod ("put", "([SII)Ljava/nio/ShortBuffer;");
		public virtual global::java.nio.ShortBuffer put (short[] arg0, int arg1, int arg2)
		{
			return this;
		}
		
		/// <java-name>
		/// put
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod put_mid6 = clazz.GetMethod ("put", "(IS)Ljava/nio/ShortBuffer;");
		/// <summary>
		/// An absolute write of the short at the given index; the position stays where it is.
		/// </summary>
		public abstract global::java.nio.ShortBuffer put (int arg0, short arg1);
		
		/// <java-name>
		/// put
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod put_mid7 = clazz.GetMethod ("put", "(Ljava/nio/ShortBuffer;)Ljava/nio/ShortBuffer;");
		public virtual global::java.nio.ShortBuffer put (global::java.nio.ShortBuffer arg0)
		{
			return this;
		}
		
		/// <java-name>
		/// put
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod put_mid8 = clazz.GetMethod ("put", "(S)Ljava/nio/ShortBuffer;");
		/// <summary>
		/// A relative write at position, which then advances by one; Java fails if the buffer is
		/// full or read-only.
		/// </summary>
		public abstract global::java.nio.ShortBuffer put (short arg0);
		
		/// <java-name>
		/// compareTo
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod compareTo_mid9 = clazz.GetMethod ("compareTo", "(Ljava/lang/Object;)I");
		public virtual int compareTo (global::java.lang.Object arg0)
		{
			int o = compareTo_mid9.CallInt (this, arg0);
			return o;
		}
		
		/// <java-name>
		/// compareTo
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod compareTo_mid10 = clazz.GetMethod ("compareTo", "(Ljava/nio/ShortBuffer;)I");
		/// <summary>
		/// Java compares the remaining elements of both buffers in order and returns a negative,
		/// zero or positive int.
		/// </summary>
		public virtual int compareTo (global::java.nio.ShortBuffer arg0)
		{
			int o = compareTo_mid10.CallInt (this, arg0);
			return o;
		}
		
		/// <java-name>
		/// wrap
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod wrap_mid11 = clazz.GetStaticMethod ("wrap", "([SII)Ljava/nio/ShortBuffer;");
		public static global::java.nio.ShortBuffer wrap (short[] arg0, int arg1, int arg2)
		{
			return null;
		}
		
		/// <java-name>
		/// wrap
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod wrap_mid12 = clazz.GetStaticMethod ("wrap", "([S)Ljava/nio/ShortBuffer;");
		public static global::java.nio.ShortBuffer wrap (short[] arg0)
		{
			return null;
		}
		
		/// <java-name>
		/// allocate
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod allocate_mid13 = clazz.GetStaticMethod ("allocate", "(I)Ljava/nio/ShortBuffer;");
		public static global::java.nio.ShortBuffer allocate (int arg0)
		{
			return null;
		}
		
		/// <java-name>
		/// duplicate
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod duplicate_mid14 = clazz.GetMethod ("duplicate", "()Ljava/nio/ShortBuffer;");
		/// <summary>
		/// The duplicate shares its content with this buffer but keeps its own position, limit and
		/// mark.
		/// </summary>
		public abstract global::java.nio.ShortBuffer duplicate ();
		
		/// <java-name>
		/// asReadOnlyBuffer
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod asReadOnlyBuffer_mid15 = clazz.GetMethod ("asReadOnlyBuffer", "()Ljava/nio/ShortBuffer;");
		/// <summary>
		/// Returns a view over the same content that rejects writes.
		/// </summary>
		public abstract global::java.nio.ShortBuffer asReadOnlyBuffer ();
		
		/// <java-name>
		/// compact
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod compact_mid16 = clazz.GetMethod ("compact", "()Ljava/nio/ShortBuffer;");
		/// <summary>
		/// Java copies the remaining elements to the start. For example, position 3 and limit 8
		/// move 5 shorts to indexes 0..4, then set position 5 and limit to capacity.
		/// </summary>
		public abstract global::java.nio.ShortBuffer compact ();
		
		/// <java-name>
		/// order
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod order_mid17 = clazz.GetMethod ("order", "()Ljava/nio/ByteOrder;");
		/// <summary>
		/// Reports the byte order of the elements as a java.nio.ByteOrder wrapper.
		/// </summary>
		public abstract global::java.nio.ByteOrder order ();
		
		/// <java-name>
		/// slice
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod slice_mid18 = clazz.GetMethod ("slice", "()Ljava/nio/ShortBuffer;");
		/// <summary>
		/// The slice covers this buffer from position to limit, so index 0 of the slice is this
		/// buffer's position.
		/// </summary>
		public abstract global::java.nio.ShortBuffer slice ();
		
		/// <java-name>
		/// equals
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod equals_mid19 = clazz.GetMethod ("equals", "(Ljava/lang/Object;)Z");
		/// <summary>
		/// Java treats two ShortBuffers as equal when their remaining elements match, whatever
		/// their capacity or position.
		/// </summary>
		public override bool equals (global::java.lang.Object arg0)
		{
			bool o = equals_mid19.CallBoolean (this, arg0);
			return o;
		}
		
		/// <java-name>
		/// toString
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod toString_mid20 = clazz.GetMethod ("toString", "()Ljava/lang/String;");
		/// <summary>
		/// The returned reference is wrapped as a C# java.lang.String.
		/// </summary>
		public override global::java.lang.String toString ()
		{
			global::java.lang.String o = new global::java.lang.String (toString_mid20.CallObject (this));
			return o;
		}
		
		/// <java-name>
		/// hashCode
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod hashCode_mid21 = clazz.GetMethod ("hashCode", "()I");
		/// <summary>
		/// Java derives the hash from the remaining elements, so it changes whenever the content or
		/// position changes.
		/// </summary>
		public override int hashCode ()
		{
			int o = hashCode_mid21.CallInt (this);
			return o;
		}
		
		/// <java-name>
		/// array
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod array_mid22 = clazz.GetMethod ("array", "()[S");
		/// <java-name>
		/// array
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod array_mid23 = clazz.GetMethod ("array", "()Ljava/lang/Object;");
		/// <summary>
		/// Calls the Java method with the ()[S descriptor and returns the result as a plain
		/// java.lang.Object wrapper.
		/// </summary>
		public sealed override global::java.lang.Object array ()
		{
			global::Caffeine.Jni.JObject o = array_mid22.CallObject (this);
			new global::Caffeine.Jni.JShortArray (o);
			return new global::java.lang.Object (o);
		}
		
		/// <java-name>
		/// arrayOffset
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod arrayOffset_mid24 = clazz.GetMethod ("arrayOffset", "()I");
		/// <summary>
		/// Sealed so that subclasses cannot change it; it gives the index in the backing array that
		/// matches element 0.
		/// </summary>
		public sealed override int arrayOffset ()
		{
			int o = arrayOffset_mid24.CallInt (this);
			return o;
		}
		
		/// <java-name>
		/// hasArray
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod hasArray_mid25 = clazz.GetMethod ("hasArray", "()Z");
		/// <summary>
		/// Callers should check this before calling array or arrayOffset, because Java fails for
		/// buffers that have no reachable backing array.
		/// </summary>
		public sealed override bool hasArray ()
		{
			bool o = hasArray_mid25.CallBoolean (this);
			return o;
		}
		
		/// <java-name>
		/// isDirect
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod isDirect_mid26 = clazz.GetMethod ("isDirect", "()Z");
		/// <summary>
		/// Declared abstract override, which makes Buffer's abstract member abstract again, so
		/// every concrete subclass must implement isDirect.
		/// </summary>
		public abstract override bool isDirect ();
		
	}
	
}
