/*
 * Lets C# code read a Java serialization stream by forwarding each call to a wrapped Java
 * java.io.ObjectInputStream through JNI. The static constructor resolves the class and one method
 * ID per overload from its descriptor. Each wrapper calls its ID on this and converts the result,
 * wrapping object results in C# proxy types. Field-by-field reading goes through readFields, which
 * returns a GetFieldJNIImpl around the Java GetField object; its get overloads then read named
 * values with a default. The nested abstract GetField mirrors the Java abstract class, and the
 * sealed GetFieldJNIImpl implements it.
 */
#pragma warning disable 1591 // disable warnings about missing comments

using System;

using Caffeine.Annotations;
using Caffeine.Jni;

namespace java.io
{
	public class ObjectInputStream : InputStream, ObjectInput, DataInput, java.lang.AutoCloseable, ObjectStreamConstants
	{
		private static readonly Caffeine.Jni.JClass clazz;
		private static readonly Caffeine.Jni.JConstructor ctor0;
		private static readonly Caffeine.Jni.JMethod readObject_mid0;
		private static readonly Caffeine.Jni.JMethod defaultReadObject_mid1;
		private static readonly Caffeine.Jni.JMethod readLine_mid2;
		private static readonly Caffeine.Jni.JMethod readInt_mid3;
		private static readonly Caffeine.Jni.JMethod readFields_mid4;
		private static readonly Caffeine.Jni.JMethod readChar_mid5;
		private static readonly Caffeine.Jni.JMethod readFully_mid6;
		private static readonly Caffeine.Jni.JMethod readFully_mid7;
		private static readonly Caffeine.Jni.JMethod readUTF_mid8;
		private static readonly Caffeine.Jni.JMethod readFloat_mid9;
		private static readonly Caffeine.Jni.JMethod readBoolean_mid10;
		private static readonly Caffeine.Jni.JMethod readByte_mid11;
		private static readonly Caffeine.Jni.JMethod readDouble_mid12;
		private static readonly Caffeine.Jni.JMethod readLong_mid13;
		private static readonly Caffeine.Jni.JMethod readShort_mid14;
		private static readonly Caffeine.Jni.JMethod skipBytes_mid15;
		private static readonly Caffeine.Jni.JMethod readUnshared_mid16;
		private static readonly Caffeine.Jni.JMethod readUnsignedByte_mid17;
		private static readonly Caffeine.Jni.JMethod readUnsignedShort_mid18;
		private static readonly Caffeine.Jni.JMethod registerValidation_mid19;
		private static readonly Caffeine.Jni.JMethod close_mid20;
		private static readonly Caffeine.Jni.JMethod available_mid21;
		private static readonly Caffeine.Jni.JMethod read_mid22;
		private static readonly Caffeine.Jni.JMethod read_mid23;

		/// <summary>
		/// Resolves all method IDs once per type. A failing lookup makes the type initializer fail,
		/// which leaves every member unusable. Overloads such as the two readFully methods differ
		/// only by descriptor, for example ([BII)V versus ([B)V.
		/// </summary>
		static ObjectInputStream()
		{
			clazz = Caffeine.Jni.JClass.ForName("java/io/ObjectInputStream");
			ctor0 = clazz.GetConstructor("(Ljava/io/InputStream;)V");
			readObject_mid0 = clazz.GetMethod("readObject", "()Ljava/lang/Object;");
			defaultReadObject_mid1 = clazz.GetMethod("defaultReadObject", "()V");
			readLine_mid2 = clazz.GetMethod("readLine", "()Ljava/lang/String;");
			readInt_mid3 = clazz.GetMethod("readInt", "()I");
			readFields_mid4 = clazz.GetMethod("readFields", "()Ljava/io/ObjectInputStream$GetField;");
			readChar_mid5 = clazz.GetMethod("readChar", "()C");
			readFully_mid6 = clazz.GetMethod("readFully", "([BII)V");
			readFully_mid7 = clazz.GetMethod("readFully", "([B)V");
			readUTF_mid8 = clazz.GetMethod("readUTF", "()Ljava/lang/String;");
			readFloat_mid9 = clazz.GetMethod("readFloat", "()F");
			readBoolean_mid10 = clazz.GetMethod("readBoolean", "()Z");
			readByte_mid11 = clazz.GetMethod("readByte", "()B");
			readDouble_mid12 = clazz.GetMethod("readDouble", "()D");
			readLong_mid13 = clazz.GetMethod("readLong", "()J");
			readShort_mid14 = clazz.GetMethod("readShort", "()S");
			skipBytes_mid15 = clazz.GetMethod("skipBytes", "(I)I");
			readUnshared_mid16 = clazz.GetMethod("readUnshared", "()Ljava/lang/Object;");
			readUnsignedByte_mid17 = clazz.GetMethod("readUnsignedByte", "()I");
			readUnsignedShort_mid18 = clazz.GetMethod("readUnsignedShort", "()I");
			registerValidation_mid19 = clazz.GetMethod("registerValidation", "(Ljava/io/ObjectInputValidation;I)V");
			close_mid20 = clazz.GetMethod("close", "()V");
			available_mid21 = clazz.GetMethod("available", "()I");
			read_mid22 = clazz.GetMethod("read", "()I");
			read_mid23 = clazz.GetMethod("read", "([BII)I");
		}

		/// <summary>
		/// Creates the Java stream on top of arg0. The Java constructor reads the serialization
		/// stream header from arg0 before returning, so construction itself can block or fail on a
		/// bad stream.
		/// </summary>
		public ObjectInputStream(InputStream arg0) : base(ctor0, arg0) {}

		/// <summary>
		/// Lets a subclass supply its own Java constructor and arguments.
		/// </summary>
		protected ObjectInputStream(JConstructor ctr, params object[] args) : base(ctr, args) {}

		/// <summary>
		/// Wraps a Java object that already exists, without running any Java constructor.
		/// </summary>
		public ObjectInputStream(Caffeine.Jni.JObject other) : base(other) {}

		public static Caffeine.Jni.JClass JClass
		{
			get { return clazz; }
		}

		public java.lang.Object readObject()
		{
			// The result is wrapped in a java.lang.Object proxy, so its C# type says nothing about
			// the Java class that was read.
			return new java.lang.Object(readObject_mid0.CallObject(this));
		}

		/// <summary>
		/// In Java this is valid only while a class's own readObject method is running during
		/// deserialization; otherwise the Java side throws.
		/// </summary>
		public virtual void defaultReadObject()
		{
			defaultReadObject_mid1.CallVoid(this);
		}

		public virtual java.lang.String readLine()
		{
			// Java returns null at the end of the stream. The check keeps that as a C# null
			// instead of wrapping it.
			var obj = readLine_mid2.CallObject(this);
			return obj == null ? null : new java.lang.String(obj);
		}

		public virtual int readInt()
		{
			return readInt_mid3.CallInt(this);
		}

		public virtual ObjectInputStream.GetField readFields()
		{
			// The Java GetField holds the serialized fields of the object being read, and wrapping
			// it in GetFieldJNIImpl lets C# read them by name. Like defaultReadObject, this is
			// valid only inside a class's readObject method.
			return new ObjectInputStream.GetFieldJNIImpl(readFields_mid4.CallObject(this));
		}

		public virtual char readChar()
		{
			// Java char and C# char are both 16-bit UTF-16 units.
			return readChar_mid5.CallChar(this);
		}

		public virtual void readFully(byte[] arg0, int arg1, int arg2)
		{
			// Java's readFully reads exactly arg2 bytes starting at offset arg1, unlike read,
			// which may return fewer. Reaching the end of the stream first makes the Java call
			// throw.
			readFully_mid6.CallVoid(this, arg0, arg1, arg2);
		}

		public virtual void readFully(byte[] arg0)
		{
			readFully_mid7.CallVoid(this, arg0);
		}

		public virtual java.lang.String readUTF()
		{
			// Reads a length-prefixed modified UTF-8 string, the format writeUTF produces.
			return new java.lang.String(readUTF_mid8.CallObject(this));
		}

		public virtual float readFloat()
		{
			// Reads four bytes as an IEEE 754 float.
			return readFloat_mid9.CallFloat(this);
		}

		public virtual bool readBoolean()
		{
			// Java reads one byte, and any nonzero value means true.
			return readBoolean_mid10.CallBoolean(this);
		}

		public virtual sbyte readByte()
		{
			// Java bytes are signed, so a stream byte 0xFF comes back as -1 here but as 255 from
			// readUnsignedByte.
			return readByte_mid11.CallByte(this);
		}

		public virtual double readDouble()
		{
			return readDouble_mid12.CallDouble(this);
		}

		public virtual long readLong()
		{
			// Reads eight bytes, high byte first, as a signed 64-bit value.
			return readLong_mid13.CallLong(this);
		}

		public virtual short readShort()
		{
			return readShort_mid14.CallShort(this);
		}

		public virtual int skipBytes(int arg0)
		{
			// Returns how many bytes Java actually skipped, which can be fewer than arg0 near the
			// end of the stream.
			return skipBytes_mid15.CallInt(this, arg0);
		}

		public virtual java.lang.Object readUnshared()
		{
			// Java treats the object as unshared: a later back-reference to it in the stream makes
			// that read fail instead of returning the same instance.
			return new java.lang.Object(readUnshared_mid16.CallObject(this));
		}

		public virtual int readUnsignedByte()
		{
			return readUnsignedByte_mid17.CallInt(this);
		}

		public virtual int readUnsignedShort()
		{
			// Returns the next two bytes as an int from 0 to 65535. The bytes 0xFF 0xFE give
			// 65534, where readShort gives -2.
			return readUnsignedShort_mid18.CallInt(this);
		}

		public virtual void registerValidation(ObjectInputValidation arg0, int arg1)
		{
			// arg1 is a priority. Java calls registered validations after the whole object graph
			// is read, highest priority first. Registration is valid only during a readObject
			// call.
			registerValidation_mid19.CallVoid(this, arg0, arg1);
		}

		public override void close()
		{
			close_mid20.CallVoid(this);
		}

		public override int available()
		{
			// Counts the bytes Java can return without blocking.
			return available_mid21.CallInt(this);
		}

		public override int read()
		{
			// Returns the next byte as 0 to 255, or -1 at end of stream, hence the int result.
			return read_mid22.CallInt(this);
		}

		public override int read(byte[] arg0, int arg1, int arg2)
		{
			// Returns the number of bytes read, which may be fewer than arg2, or -1 at end of
			// stream.
			return read_mid23.CallInt(this, arg0, arg1, arg2);
		}

		/// <summary>
		/// C# mirror of the abstract Java GetField. Its second get argument is both the default
		/// value and, through its static C# type, the overload choice: get(name, 5) binds to the
		/// int overload and get(name, 5L) to the long one.
		/// </summary>
		public abstract class GetField : java.lang.Object
		{
			private static readonly Caffeine.Jni.JClass clazz;
			private static readonly Caffeine.Jni.JConstructor ctor0;
			private static readonly Caffeine.Jni.JMethod get_mid0;
			private static readonly Caffeine.Jni.JMethod get_mid1;
			private static readonly Caffeine.Jni.JMethod get_mid2;
			private static readonly Caffeine.Jni.JMethod get_mid3;
			private static readonly Caffeine.Jni.JMethod get_mid4;
			private static readonly Caffeine.Jni.JMethod get_mid5;
			private static readonly Caffeine.Jni.JMethod get_mid6;
			private static readonly Caffeine.Jni.JMethod get_mid7;
			private static readonly Caffeine.Jni.JMethod get_mid8;
			private static readonly Caffeine.Jni.JMethod defaulted_mid9;
			private static readonly Caffeine.Jni.JMethod getObjectStreamClass_mid10;

			static GetField()
			{
				clazz = Caffeine.Jni.JClass.ForName("java/io/ObjectInputStream$GetField");
				ctor0 = clazz.GetConstructor("()V");
				get_mid0 = clazz.GetMethod("get", "(Ljava/lang/String;J)J");
				get_mid1 = clazz.GetMethod("get", "(Ljava/lang/String;I)I");
				get_mid2 = clazz.GetMethod("get", "(Ljava/lang/String;S)S");
				get_mid3 = clazz.GetMethod("get", "(Ljava/lang/String;F)F");
				get_mid4 = clazz.GetMethod("get", "(Ljava/lang/String;D)D");
				get_mid5 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
				get_mid6 = clazz.GetMethod("get", "(Ljava/lang/String;Z)Z");
				get_mid7 = clazz.GetMethod("get", "(Ljava/lang/String;B)B");
				get_mid8 = clazz.GetMethod("get", "(Ljava/lang/String;C)C");
				defaulted_mid9 = clazz.GetMethod("defaulted", "(Ljava/lang/String;)Z");
				getObjectStreamClass_mid10 = clazz.GetMethod("getObjectStreamClass", "()Ljava/io/ObjectStreamClass;");
			}

			public GetField() : base(ctor0) {}

			protected GetField(JConstructor ctr, params object[] args) : base(ctr, args) {}

			public GetField(Caffeine.Jni.JObject other) : base(other) {}

			public static Caffeine.Jni.JClass JClass
			{
				get { return clazz; }
			}

			/// <summary>
			/// Each overload reads the serialized field named arg0 of that Java type. Java throws
			/// if the name is not a serializable field of that type.
			/// </summary>
			public abstract long get(java.lang.String arg0, long arg1);
			public abstract int get(java.lang.String arg0, int arg1);
			public abstract short get(java.lang.String arg0, short arg1);
			public abstract float get(java.lang.String arg0, float arg1);
			public abstract double get(java.lang.String arg0, double arg1);
			public abstract java.lang.Object get(java.lang.String arg0, java.lang.Object arg1);
			public abstract bool get(java.lang.String arg0, bool arg1);
			/// <summary>
			/// The default is a C# byte, matching the Java B descriptor, while the result is a
			/// signed sbyte.
			/// </summary>
			public abstract sbyte get(java.lang.String arg0, byte arg1);
			public abstract char get(java.lang.String arg0, char arg1);
			/// <summary>
			/// True when the named field was absent from the stream, in which case get returns the
			/// supplied default.
			/// </summary>
			public abstract bool defaulted(java.lang.String arg0);
			public abstract ObjectStreamClass getObjectStreamClass();
		}

		/// <summary>
		/// Concrete GetField that forwards each overload to the Java GetField object returned by
		/// readFields. It resolves its own IDs on the same Java class because the base class's ID
		/// fields are private and cannot be reached from here.
		/// </summary>
		public sealed class GetFieldJNIImpl : GetField
		{
			private static readonly Caffeine.Jni.JClass clazz;
			private static readonly Caffeine.Jni.JMethod get_mid0;
			private static readonly Caffeine.Jni.JMethod get_mid1;
			private static readonly Caffeine.Jni.JMethod get_mid2;
			private static readonly Caffeine.Jni.JMethod get_mid3;
			private static readonly Caffeine.Jni.JMethod get_mid4;
			private static readonly Caffeine.Jni.JMethod get_mid5;
			private static readonly Caffeine.Jni.JMethod get_mid6;
			private static readonly Caffeine.Jni.JMethod get_mid7;
			private static readonly Caffeine.Jni.JMethod get_mid8;
			private static readonly Caffeine.Jni.JMethod defaulted_mid9;
			private static readonly Caffeine.Jni.JMethod getObjectStreamClass_mid10;

			static GetFieldJNIImpl()
			{
				clazz = Caffeine.Jni.JClass.ForName("java/io/ObjectInputStream$GetField");
				get_mid0 = clazz.GetMethod("get", "(Ljava/lang/String;J)J");
				get_mid1 = clazz.GetMethod("get", "(Ljava/lang/String;I)I");
				get_mid2 = clazz.GetMethod("get", "(Ljava/lang/String;S)S");
				get_mid3 = clazz.GetMethod("get", "(Ljava/lang/String;F)F");
				get_mid4 = clazz.GetMethod("get", "(Ljava/lang/String;D)D");
				get_mid5 = clazz.GetMethod("get", "(Ljava/lang/String;Ljava/lang/Object;)Ljava/lang/Object;");
				get_mid6 = clazz.GetMethod("get", "(Ljava/lang/String;Z)Z");
				get_mid7 = clazz.GetMethod("get", "(Ljava/lang/String;B)B");
				get_mid8 = clazz.GetMethod("get", "(Ljava/lang/String;C)C");
				defaulted_mid9 = clazz.GetMethod("defaulted", "(Ljava/lang/String;)Z");
				getObjectStreamClass_mid10 = clazz.GetMethod("getObjectStreamClass", "()Ljava/io/ObjectStreamClass;");
			}

			/// <summary>
			/// readFields creates instances this way, wrapping an existing Java reference.
			/// </summary>
			public GetFieldJNIImpl(Caffeine.Jni.JObject other) : base(other) {}

			public override long get(java.lang.String arg0, long arg1)
			{
				// Returns arg1 when the stream had no field named arg0. For a missing "count",
				// get("count", 7L) yields 7.
				return get_mid0.CallLong(this, arg0, arg1);
			}

			public override int get(java.lang.String arg0, int arg1)
			{
				return get_mid1.CallInt(this, arg0, arg1);
			}

			public override short get(java.lang.String arg0, short arg1)
			{
				return get_mid2.CallShort(this, arg0, arg1);
			}

			public override float get(java.lang.String arg0, float arg1)
			{
				return get_mid3.CallFloat(this, arg0, arg1);
			}

			public override double get(java.lang.String arg0, double arg1)
			{
				return get_mid4.CallDouble(this, arg0, arg1);
			}

			public override java.lang.Object get(java.lang.String arg0, java.lang.Object arg1)
			{
				return new java.lang.Object(get_mid5.CallObject(this, arg0, arg1));
			}

			public override bool get(java.lang.String arg0, bool arg1)
			{
				return get_mid6.CallBoolean(this, arg0, arg1);
			}

			public override sbyte get(java.lang.String arg0, byte arg1)
			{
				return get_mid7.CallByte(this, arg0, arg1);
			}

			public override char get(java.lang.String arg0, char arg1)
			{
				return get_mid8.CallChar(this, arg0, arg1);
			}

			public override bool defaulted(java.lang.String arg0)
			{
				return defaulted_mid9.CallBoolean(this, arg0);
			}

			public override ObjectStreamClass getObjectStreamClass()
			{
				// Describes the class whose serialized fields are being read.
				return new ObjectStreamClass(getObjectStreamClass_mid10.CallObject(this));
			}
		}
	}
}
#pragma warning restore 1591
