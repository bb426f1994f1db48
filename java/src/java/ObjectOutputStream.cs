// Generated automatically from java.io.ObjectOutputStream for sharpen
using System;
using Caffeine.Jni;
namespace java
{
	namespace io
	{
		public class ObjectOutputStream : OutputStream, ObjectOutput, DataOutput, java.lang.AutoCloseable, ObjectStreamConstants
		{
			/// <summary>
			/// Java class handle, resolved once in the static constructor. Every constructor and
			/// method id below is looked up on it, and the JClass property hands it out.
			/// </summary>
			static readonly JClass clazz;
			static readonly JConstructor ctor0;
			/// <summary>
			/// Each id is named after its Java method plus a running index, so overloads such as
			/// the three write variants get separate fields. Each one is bound to a single JVM
			/// descriptor in the static constructor.
			/// </summary>
			static readonly JMethod writeObject_mid0, defaultWriteObject_mid1, writeInt_mid2, putFields_mid3, writeFields_mid4, reset_mid5, writeBytes_mid6, writeChar_mid7, writeUTF_mid8, writeFloat_mid9, writeBoolean_mid10, writeByte_mid11, writeDouble_mid12, writeLong_mid13, writeShort_mid14, useProtocolVersion_mid15, writeChars_mid16, writeUnshared_mid17, write_mid18, write_mid19, write_mid20, close_mid21, flush_mid22;
			/// <summary>
			/// Runs once before the type is first used and binds each field to a Java member by
			/// name and JNI descriptor. For example, "(I)V" is one int parameter with a void
			/// return, and "([BII)V" is a byte array, an offset and a length.
			/// </summary>
			static ObjectOutputStream ()
			{
				clazz = JClass.ForName ("java/io/ObjectOutputStream");
				ctor0 = clazz.GetConstructor ("(Ljava/io/OutputStream;)V");
				writeObject_mid0 = clazz.GetMethod ("writeObject", "(Ljava/lang/Object;)V");
				defaultWriteObject_mid1 = clazz.GetMethod ("defaultWriteObject", "()V");
				writeInt_mid2 = clazz.GetMethod ("writeInt", "(I)V");
				// This descriptor returns the nested type ObjectOutputStream$PutField, which is
				// why putFields wraps its result in PutFieldJNIImpl.
				putFields_mid3 = clazz.GetMethod ("putFields", "()Ljava/io/ObjectOutputStream$PutField;");
				writeFields_mid4 = clazz.GetMethod ("writeFields", "()V");
				reset_mid5 = clazz.GetMethod ("reset", "()V");
				writeBytes_mid6 = clazz.GetMethod ("writeBytes", "(Ljava/lang/String;)V");
				writeChar_mid7 = clazz.GetMethod ("writeChar", "(I)V");
				writeUTF_mid8 = clazz.GetMethod ("writeUTF", "(Ljava/lang/String;)V");
				writeFloat_mid9 = clazz.GetMethod ("writeFloat", "(F)V");
				writeBoolean_mid10 = clazz.GetMethod ("writeBoolean", "(Z)V");
				writeByte_mid11 = clazz.GetMethod ("writeByte", "(I)V");
				writeDouble_mid12 = clazz.GetMethod ("writeDouble", "(D)V");
				writeLong_mid13 = clazz.GetMethod ("writeLong", "(J)V");
				writeShort_mid14 = clazz.GetMethod ("writeShort", "(I)V");
				useProtocolVersion_mid15 = clazz.GetMethod ("useProtocolVersion", "(I)V");
				writeChars_mid16 = clazz.GetMethod ("writeChars", "(Ljava/lang/String;)V");
				writeUnshared_mid17 = clazz.GetMethod ("writeUnshared", "(Ljava/lang/Object;)V");
				write_mid18 = clazz.GetMethod ("write", "(I)V");
				write_mid19 = clazz.GetMethod ("write", "([B)V");
				write_mid20 = clazz.GetMethod ("write", "([BII)V");
				close_mid21 = clazz.GetMethod ("close", "()V");
				flush_mid22 = clazz.GetMethod ("flush", "()V");
			}
			/// <summary>
			/// Creates a new Java ObjectOutputStream over the given Java stream through the
			/// one-argument constructor id. Java writes the stream header at this point.
			/// </summary>
			public ObjectOutputStream (OutputStream arg0) : base (ctor0, arg0)
			{
			}
			/// <summary>
			/// Lets a subclass run a different Java constructor with its own arguments.
			/// </summary>
			protected ObjectOutputStream (JConstructor ctr, params object[] args) : base (ctr, args)
			{
			}
			/// <summary>
			/// Wraps a Java object reference that already exists, without constructing anything on
			/// the Java side.
			/// </summary>
			public ObjectOutputStream (JObject other) : base (other)
			{
			}
			public static JClass JClass {
				get { return clazz; }
			}
			
			/// <summary>
			/// Java records each object written here, so writing the same object again later emits
			/// a back-reference instead of a second copy.
			/// </summary>
			public void writeObject (java.lang.Object arg0)
			{
				writeObject_mid0.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Valid only while Java is inside the writeObject method of the class being
			/// serialized. It writes that class's non-static, non-transient fields.
			/// </summary>
			public virtual void defaultWriteObject ()
			{
				defaultWriteObject_mid1.CallVoid (this);
			}
			
			public virtual void writeInt (int arg0)
			{
				writeInt_mid2.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Java PutField is abstract, so the returned reference is wrapped in PutFieldJNIImpl,
			/// whose overrides call the Java methods. The usual order is putFields, then one put
			/// per field, then writeFields.
			/// </summary>
			public virtual PutField putFields ()
			{
				var __ret = new PutFieldJNIImpl (putFields_mid3.CallObject (this));
				return __ret;
			}
			
			public virtual void writeFields ()
			{
				writeFields_mid4.CallVoid (this);
			}
			
			/// <summary>
			/// Clears Java's table of objects already written, so any object written afterwards is
			/// written in full again rather than as a back-reference.
			/// </summary>
			public virtual void reset ()
			{
				reset_mid5.CallVoid (this);
			}
			
			/// <summary>
			/// Java writes only the low 8 bits of each char, so a character above 0xFF loses its
			/// high byte.
			/// </summary>
			public virtual void writeBytes (java.lang.String arg0)
			{
				writeBytes_mid6.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Java writes the low 16 bits of the int, so 0x10041 is written as 0x0041.
			/// </summary>
			public virtual void writeChar (int arg0)
			{
				writeChar_mid7.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Java prefixes a 2-byte length and encodes in modified UTF-8, so a string that
			/// encodes to more than 65535 bytes makes Java throw.
			/// </summary>
			public virtual void writeUTF (java.lang.String arg0)
			{
				writeUTF_mid8.CallVoid (this, arg0);
			}
			
			public virtual void writeFloat (float arg0)
			{
				writeFloat_mid9.CallVoid (this, arg0);
			}
			
			public virtual void writeBoolean (bool arg0)
			{
				writeBoolean_mid10.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Only the low 8 bits are written, so 0x1FF becomes 0xFF. writeShort likewise keeps
			/// only the low 16 bits.
			/// </summary>
			public virtual void writeByte (int arg0)
			{
				writeByte_mid11.CallVoid (this, arg0);
			}
			
			public virtual void writeDouble (double arg0)
			{
				writeDouble_mid12.CallVoid (this, arg0);
			}
			
			public virtual void writeLong (long arg0)
			{
				writeLong_mid13.CallVoid (this, arg0);
			}
			
			public virtual void writeShort (int arg0)
			{
				writeShort_mid14.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Java accepts this only before any object has been written to the stream.
			/// </summary>
			public virtual void useProtocolVersion (int arg0)
			{
				useProtocolVersion_mid15.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Each char is written as two bytes, high byte first.
			/// </summary>
			public virtual void writeChars (java.lang.String arg0)
			{
				writeChars_mid16.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// Unlike writeObject, the object is written as a new instance every time and is not
			/// recorded for later back-references.
			/// </summary>
			public virtual void writeUnshared (java.lang.Object arg0)
			{
				writeUnshared_mid17.CallVoid (this, arg0);
			}
			
			public override void write (int arg0)
			{
				write_mid18.CallVoid (this, arg0);
			}
			
			public override void write (byte[] arg0)
			{
				write_mid19.CallVoid (this, arg0);
			}
			
			/// <summary>
			/// arg1 is the start offset into arg0 and arg2 is the number of bytes to write.
			/// </summary>
			public override void write (byte[] arg0, int arg1, int arg2)
			{
				write_mid20.CallVoid (this, arg0, arg1, arg2);
			}
			
			/// <summary>
			/// Java flushes buffered data first and then closes the underlying stream.
			/// </summary>
			public override void close ()
			{
				close_mid21.CallVoid (this);
			}
			
			public override void flush ()
			{
				flush_mid22.CallVoid (this);
			}
			
			/// <summary>
			/// C# mirror of the abstract Java nested class. Callers get instances of it from
			/// putFields as PutFieldJNIImpl.
			/// </summary>
			public abstract class PutField : java.lang.Object
			{
				static readonly JClass clazz;
				static readonly JConstructor ctor0;
				static readonly JMethod put_mid0, put_mid1, put_mid2, put_mid3, put_mid4, put_mid5, put_mid6, put_mid7, put_mid8, write_mid9;
				static PutField ()
				{
					clazz = JClass.ForName ("java/io/ObjectOutputStream$PutField");
					ctor0 = clazz.GetConstructor ("()V");
					put_mid0 = clazz.GetMethod ("put", "(Ljava/lang/String;F)V");
					put_mid1 = clazz.GetMethod ("put", "(Ljava/lang/String;J)V");
					put_mid2 = clazz.GetMethod ("put", "(Ljava/lang/String;I)V");
					put_mid3 = clazz.GetMethod ("put", "(Ljava/lang/String;D)V");
					put_mid4 = clazz.GetMethod ("put", "(Ljava/lang/String;Ljava/lang/Object;)V");
					put_mid5 = clazz.GetMethod ("put", "(Ljava/lang/String;Z)V");
					put_mid6 = clazz.GetMethod ("put", "(Ljava/lang/String;B)V");
					put_mid7 = clazz.GetMethod ("put", "(Ljava/lang/String;C)V");
					put_mid8 = clazz.GetMethod ("put", "(Ljava/lang/String;S)V");
					write_mid9 = clazz.GetMethod ("write", "(Ljava/io/ObjectOutput;)V");
				}
				/// <summary>
				/// Binds to the Java no-argument constructor id resolved in the static constructor.
				/// </summary>
				public PutField () : base (ctor0)
				{
				}
				protected PutField (JConstructor ctr, params object[] args) : base (ctr, args)
				{
				}
				/// <summary>
				/// Wraps a Java PutField reference that already exists.
				/// </summary>
				public PutField (JObject other) : base (other)
				{
				}
				public static JClass JClass {
					get { return clazz; }
				}
				
				/// <summary>
				/// These overloads differ only in value type. Each override in PutFieldJNIImpl
				/// picks the descriptor whose letter matches: F, J, I, D, Object, Z, B, C or S.
				/// </summary>
				public abstract void put (java.lang.String arg0, float arg1);
				public abstract void put (java.lang.String arg0, long arg1);
				public abstract void put (java.lang.String arg0, int arg1);
				public abstract void put (java.lang.String arg0, double arg1);
				public abstract void put (java.lang.String arg0, java.lang.Object arg1);
				public abstract void put (java.lang.String arg0, bool arg1);
				public abstract void put (java.lang.String arg0, byte arg1);
				public abstract void put (java.lang.String arg0, char arg1);
				public abstract void put (java.lang.String arg0, short arg1);
				/// <summary>
				/// Writes the buffered field values to the given ObjectOutput.
				/// </summary>
				public abstract void write (ObjectOutput arg0);
			} // class PutField
			
			/// <summary>
			/// Concrete wrapper that putFields returns. It holds a Java-side PutField reference and
			/// sends each put overload to the matching descriptor.
			/// </summary>
			public sealed class PutFieldJNIImpl : PutField
			{
				static readonly JClass clazz;
				static readonly JMethod put_mid0, put_mid1, put_mid2, put_mid3, put_mid4, put_mid5, put_mid6, put_mid7, put_mid8, write_mid9;
				/// <summary>
				/// Resolves the same ten ids as PutField against the same Java class, keeping its
				/// own copies in its own fields.
				/// </summary>
				static PutFieldJNIImpl ()
				{
					clazz = JClass.ForName ("java/io/ObjectOutputStream$PutField");
					put_mid0 = clazz.GetMethod ("put", "(Ljava/lang/String;F)V");
					put_mid1 = clazz.GetMethod ("put", "(Ljava/lang/String;J)V");
					put_mid2 = clazz.GetMethod ("put", "(Ljava/lang/String;I)V");
					put_mid3 = clazz.GetMethod ("put", "(Ljava/lang/String;D)V");
					put_mid4 = clazz.GetMethod ("put", "(Ljava/lang/String;Ljava/lang/Object;)V");
					put_mid5 = clazz.GetMethod ("put", "(Ljava/lang/String;Z)V");
					put_mid6 = clazz.GetMethod ("put", "(Ljava/lang/String;B)V");
					put_mid7 = clazz.GetMethod ("put", "(Ljava/lang/String;C)V");
					put_mid8 = clazz.GetMethod ("put", "(Ljava/lang/String;S)V");
					write_mid9 = clazz.GetMethod ("write", "(Ljava/io/ObjectOutput;)V");
				}
				/// <summary>
				/// The only way to create one is to wrap a reference, as putFields does.
				/// </summary>
				public PutFieldJNIImpl (JObject other) : base (other)
				{
				}
				
				public override void put (java.lang.String arg0, float arg1)
				{
					put_mid0.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, long arg1)
				{
					put_mid1.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, int arg1)
				{
					put_mid2.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, double arg1)
				{
					put_mid3.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, java.lang.Object arg1)
				{
					// The field name must match a serializable field of the class being written,
					// with a compatible type, or Java throws IllegalArgumentException.
					put_mid4.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, bool arg1)
				{
					put_mid5.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, byte arg1)
				{
					put_mid6.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, char arg1)
				{
					put_mid7.CallVoid (this, arg0, arg1);
				}
				
				public override void put (java.lang.String arg0, short arg1)
				{
					put_mid8.CallVoid (this, arg0, arg1);
				}
				
				/// <summary>
				/// Forwards the buffered values to arg0 through the Java write method.
				/// </summary>
				public override void write (ObjectOutput arg0)
				{
					write_mid9.CallVoid (this, arg0);
				}
			} // class PutFieldJNIImpl
		} // class ObjectOutputStream
	} // namespace io
} // namespace java
