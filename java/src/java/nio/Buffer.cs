/*
 * Wraps the abstract Java Buffer and keeps one method id per Java method, found by name and JNI
 * descriptor. The concrete methods make the Java call and either return the primitive or wrap the
 * returned reference. Element-specific members such as array and isDirect are abstract here, and
 * subclasses such as ShortBuffer implement them with their own ids. C# runs static field
 * initializers in order, so clazz must be declared above every id field.
 */
using System;

namespace java.nio {

	/// <java-name>
	/// java/nio/Buffer
	/// </java-name>
	public abstract partial class Buffer : global::java.lang.Object {
		
		/// <internal>
		/// Lazy-loaded reference class of Buffer.
		/// </internal>
		private static readonly global::Caffeine.Jni.JClass clazz = global::Caffeine.Jni.JClass.ForName ("java/nio/Buffer");
		
		/// <summary>
		/// Hides the parent's static property so that Buffer.JClass names java/nio/Buffer.
		/// </summary>
		public static new global::Caffeine.Jni.JClass JClass { get {return clazz;} }
		
		/// <summary>
		/// Lets subclasses create a new Java object with their own constructor id and arguments.
		/// </summary>
		protected Buffer (global::Caffeine.Jni.JConstructor ctr, params object[] args) : base (ctr, args)
		{
		}
		
		public Buffer (global::Caffeine.Jni.JObject other) : base (other)
		{
		}
		
		/// <java-name>
		/// limit
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod limit_mid0 = clazz.GetMethod ("limit", "(I)Ljava/nio/Buffer;");
		public global::java.nio.Buffer limit (int arg0)
		{
			// Buffer is abstract, so the returned reference is wrapped in the concrete
			// BufferJNIImpl. The result is always a new C# object, never this, even when Java
			// returns the same buffer. The same holds for clear, position(int), flip, mark, reset
			// and rewind.
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (limit_mid0.CallObject (this, arg0));
			return o;
		}
		
		/// <java-name>
		/// limit
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod limit_mid1 = clazz.GetMethod ("limit", "()I");
		public int limit ()
		{
			int o = limit_mid1.CallInt (this);
			return o;
		}
		
		/// <java-name>
		/// clear
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod clear_mid2 = clazz.GetMethod ("clear", "()Ljava/nio/Buffer;");
		/// <summary>
		/// In Java, clear sets position to 0 and limit to capacity; it does not erase the elements.
		/// </summary>
		public global::java.nio.Buffer clear ()
		{
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (clear_mid2.CallObject (this));
			return o;
		}
		
		/// <java-name>
		/// array
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod array_mid3 = clazz.GetMethod ("array", "()Ljava/lang/Object;");
		/// <summary>
		/// The array element type depends on the subclass, so each subclass supplies the call;
		/// ShortBuffer seals its version.
		/// </summary>
		public abstract global::java.lang.Object array ();
		
		/// <java-name>
		/// arrayOffset
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod arrayOffset_mid4 = clazz.GetMethod ("arrayOffset", "()I");
		public abstract int arrayOffset ();
		
		/// <java-name>
		/// hasArray
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod hasArray_mid5 = clazz.GetMethod ("hasArray", "()Z");
		public abstract bool hasArray ();
		
		/// <java-name>
		/// isDirect
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod isDirect_mid6 = clazz.GetMethod ("isDirect", "()Z");
		public abstract bool isDirect ();
		
		/// <java-name>
		/// position
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod position_mid7 = clazz.GetMethod ("position", "()I");
		/// <summary>
		/// Reads the Java buffer's current index; it stays within 0..limit.
		/// </summary>
		public int position ()
		{
			int o = position_mid7.CallInt (this);
			return o;
		}
		
		/// <java-name>
		/// position
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod position_mid8 = clazz.GetMethod ("position", "(I)Ljava/nio/Buffer;");
		/// <summary>
		/// Moves the Java buffer's position; Java rejects values below 0 or above limit.
		/// </summary>
		public global::java.nio.Buffer position (int arg0)
		{
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (position_mid8.CallObject (this, arg0));
			return o;
		}
		
		/// <java-name>
		/// remaining
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod remaining_mid9 = clazz.GetMethod ("remaining", "()I");
		/// <summary>
		/// In Java this is limit minus position, so position 3 with limit 10 gives 7.
		/// </summary>
		public int remaining ()
		{
			int o = remaining_mid9.CallInt (this);
			return o;
		}
		
		/// <java-name>
		/// capacity
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod capacity_mid10 = clazz.GetMethod ("capacity", "()I");
		public int capacity ()
		{
			int o = capacity_mid10.CallInt (this);
			return o;
		}
		
		/// <java-name>
		/// flip
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod flip_mid11 = clazz.GetMethod ("flip", "()Ljava/nio/Buffer;");
		/// <summary>
		/// Turns a filled buffer into one ready to read: after 4 writes into capacity 10, flip
		/// changes position 4, limit 10 into position 0, limit 4.
		/// </summary>
		public global::java.nio.Buffer flip ()
		{
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (flip_mid11.CallObject (this));
			return o;
		}
		
		/// <java-name>
		/// hasRemaining
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod hasRemaining_mid12 = clazz.GetMethod ("hasRemaining", "()Z");
		/// <summary>
		/// True exactly when remaining() would be above zero.
		/// </summary>
		public bool hasRemaining ()
		{
			bool o = hasRemaining_mid12.CallBoolean (this);
			return o;
		}
		
		/// <java-name>
		/// isReadOnly
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod isReadOnly_mid13 = clazz.GetMethod ("isReadOnly", "()Z");
		public abstract bool isReadOnly ();
		
		/// <java-name>
		/// mark
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod mark_mid14 = clazz.GetMethod ("mark", "()Ljava/nio/Buffer;");
		/// <summary>
		/// Records the current position so that a later reset can return to it.
		/// </summary>
		public global::java.nio.Buffer mark ()
		{
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (mark_mid14.CallObject (this));
			return o;
		}
		
		/// <java-name>
		/// reset
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod reset_mid15 = clazz.GetMethod ("reset", "()Ljava/nio/Buffer;");
		/// <summary>
		/// Java restores the position saved by mark and fails if no mark is set.
		/// </summary>
		public global::java.nio.Buffer reset ()
		{
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (reset_mid15.CallObject (this));
			return o;
		}
		
		/// <java-name>
		/// rewind
		/// </java-name>
		static readonly global::Caffeine.Jni.JMethod rewind_mid16 = clazz.GetMethod ("rewind", "()Ljava/nio/Buffer;");
		/// <summary>
		/// Sets position back to 0 and leaves the limit unchanged, so the same data can be read
		/// again.
		/// </summary>
		public global::java.nio.Buffer rewind ()
		{
			global::java.nio.BufferJNIImpl o = new global::java.nio.BufferJNIImpl (rewind_mid16.CallObject (this));
			return o;
		}
		
	}
	
}
