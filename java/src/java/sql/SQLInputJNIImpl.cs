/*
 * Wraps a Java object that implements java.sql.SQLInput, so C# code can read a structured SQL
 * value's attributes through JNI. The static constructor resolves the Java interface and one
 * method handle per read operation, once for the whole type. Each instance holds a reference to an
 * existing Java object, and each read method calls the matching Java method on it. Primitive
 * results come back as C# values. Object results are wrapped in C# proxy types. As in JDBC,
 * callers read attributes in declaration order, and wasNull applies to the most recent read.
 */
using System;
using Caffeine.Jni;

namespace java.sql {
	public sealed class SQLInputJNIImpl : java.lang.Object, SQLInput {
		/// <summary>
		/// Class handle for the Java interface. Every method handle below is resolved against it,
		/// and the JClass property exposes it.
		/// </summary>
		static readonly JClass clazz;
		/// <summary>
		/// Method handles are read-only and shared by all instances. They are assigned only in the
		/// static constructor, so they are resolved before any instance method can run.
		/// </summary>
		static readonly JMethod readObject_mid0;
		static readonly JMethod readInt_mid1;
		static readonly JMethod readBytes_mid2;
		static readonly JMethod readFloat_mid3;
		static readonly JMethod readBoolean_mid4;
		static readonly JMethod readByte_mid5;
		static readonly JMethod readDouble_mid6;
		static readonly JMethod readLong_mid7;
		static readonly JMethod readShort_mid8;
		static readonly JMethod readArray_mid9;
		static readonly JMethod readString_mid10;
		static readonly JMethod readRef_mid11;
		static readonly JMethod wasNull_mid12;
		static readonly JMethod readAsciiStream_mid13;
		static readonly JMethod readBigDecimal_mid14;
		static readonly JMethod readBinaryStream_mid15;
		static readonly JMethod readBlob_mid16;
		static readonly JMethod readCharacterStream_mid17;
		static readonly JMethod readClob_mid18;
		static readonly JMethod readDate_mid19;
		static readonly JMethod readNClob_mid20;
		static readonly JMethod readNString_mid21;
		static readonly JMethod readRowId_mid22;
		static readonly JMethod readSQLXML_mid23;
		static readonly JMethod readTime_mid24;
		static readonly JMethod readTimestamp_mid25;
		static readonly JMethod readURL_mid26;

		/// <summary>
		/// If any lookup here throws, the runtime wraps the exception in
		/// TypeInitializationException, and every later use of this type fails the same way.
		/// </summary>
		static SQLInputJNIImpl() {
			clazz = JClass.ForName("java/sql/SQLInput");
			// Lookups use the JNI name plus a type descriptor. For example, "()Ljava/lang/Object;"
			// means no parameters and an object result, and "()I" below means no parameters and an
			// int result.
			readObject_mid0 = clazz.GetMethod("readObject", "()Ljava/lang/Object;");
			readInt_mid1 = clazz.GetMethod("readInt", "()I");
			readBytes_mid2 = clazz.GetMethod("readBytes", "()[B");
			readFloat_mid3 = clazz.GetMethod("readFloat", "()F");
			readBoolean_mid4 = clazz.GetMethod("readBoolean", "()Z");
			readByte_mid5 = clazz.GetMethod("readByte", "()B");
			readDouble_mid6 = clazz.GetMethod("readDouble", "()D");
			readLong_mid7 = clazz.GetMethod("readLong", "()J");
			readShort_mid8 = clazz.GetMethod("readShort", "()S");
			readArray_mid9 = clazz.GetMethod("readArray", "()Ljava/sql/Array;");
			readString_mid10 = clazz.GetMethod("readString", "()Ljava/lang/String;");
			readRef_mid11 = clazz.GetMethod("readRef", "()Ljava/sql/Ref;");
			wasNull_mid12 = clazz.GetMethod("wasNull", "()Z");
			readAsciiStream_mid13 = clazz.GetMethod("readAsciiStream", "()Ljava/io/InputStream;");
			readBigDecimal_mid14 = clazz.GetMethod("readBigDecimal", "()Ljava/math/BigDecimal;");
			readBinaryStream_mid15 = clazz.GetMethod("readBinaryStream", "()Ljava/io/InputStream;");
			readBlob_mid16 = clazz.GetMethod("readBlob", "()Ljava/sql/Blob;");
			readCharacterStream_mid17 = clazz.GetMethod("readCharacterStream", "()Ljava/io/Reader;");
			readClob_mid18 = clazz.GetMethod("readClob", "()Ljava/sql/Clob;");
			readDate_mid19 = clazz.GetMethod("readDate", "()Ljava/sql/Date;");
			readNClob_mid20 = clazz.GetMethod("readNClob", "()Ljava/sql/NClob;");
			readNString_mid21 = clazz.GetMethod("readNString", "()Ljava/lang/String;");
			readRowId_mid22 = clazz.GetMethod("readRowId", "()Ljava/sql/RowId;");
			readSQLXML_mid23 = clazz.GetMethod("readSQLXML", "()Ljava/sql/SQLXML;");
			readTime_mid24 = clazz.GetMethod("readTime", "()Ljava/sql/Time;");
			readTimestamp_mid25 = clazz.GetMethod("readTimestamp", "()Ljava/sql/Timestamp;");
			readURL_mid26 = clazz.GetMethod("readURL", "()Ljava/net/URL;");
		}

		/// <summary>
		/// Does not create a Java object. It only wraps the Java reference it is given, which all
		/// the read methods then use as their target.
		/// </summary>
		public SQLInputJNIImpl(JObject other) : base(other) { }

		public static JClass JClass {
			get { return clazz; }
		}

		/*** Methods ***/

		
		public java.lang.Object readObject()
		{
			// The declared Java result type is plain Object, so the reference is wrapped as a
			// generic java.lang.Object with no more specific proxy.
			java.lang.Object RETval =
					new java.lang.Object(readObject_mid0.CallObject(this));
			return RETval;
		}

		
		public int readInt()
		{
			// Primitive calls return the C# value directly. Each read consumes the next attribute
			// in the stream.
			int RETval =
					readInt_mid1.CallInt(this);
			return RETval;
		}

		
		public byte[] readBytes()
		{
			// The returned Java byte[] reference is wrapped as a JByteArray so its contents can be
			// reached as a C# array.
			JByteArray RETarr = new JByteArray(readBytes_mid2.CallObject(this));
			// The cast goes through object, so the compiler accepts it whatever the static type of
			// Elements is. The actual conversion is checked only at run time.
			return (byte[]) (object) ((JArray) RETarr).Elements;
		}

		
		public float readFloat()
		{
			float RETval =
					readFloat_mid3.CallFloat(this);
			return RETval;
		}

		
		public bool readBoolean()
		{
			bool RETval =
					readBoolean_mid4.CallBoolean(this);
			return RETval;
		}

		
		public sbyte readByte()
		{
			// Java bytes are signed, so sbyte keeps the value: a Java -1 comes back as -1, not
			// 255.
			sbyte RETval =
					readByte_mid5.CallByte(this);
			return RETval;
		}

		
		public double readDouble()
		{
			double RETval =
					readDouble_mid6.CallDouble(this);
			return RETval;
		}

		
		public long readLong()
		{
			long RETval =
					readLong_mid7.CallLong(this);
			return RETval;
		}

		
		public short readShort()
		{
			short RETval =
					readShort_mid8.CallShort(this);
			return RETval;
		}

		
		public java.sql.Array readArray()
		{
			// java.sql.Array is an interface, so the reference is wrapped in its JNI proxy.
			// Interface results here get a *JNIImpl wrapper.
			Array RETval =
					new ArrayJNIImpl(readArray_mid9.CallObject(this));
			return RETval;
		}

		
		public java.lang.String readString()
		{
			java.lang.String RETval =
					new java.lang.String(readString_mid10.CallObject(this));
			return RETval;
		}

		
		public java.sql.Ref readRef()
		{
			Ref RETval =
					new RefJNIImpl(readRef_mid11.CallObject(this));
			return RETval;
		}

		
		public bool wasNull()
		{
			// Reports whether the last value read was SQL NULL. This is needed after primitive
			// reads, which cannot return null themselves.
			bool RETval =
					wasNull_mid12.CallBoolean(this);
			return RETval;
		}

		
		public java.io.InputStream readAsciiStream()
		{
			// Both stream readers wrap their result in the same InputStream proxy and differ only
			// in which Java method produced it.
			java.io.InputStream RETval =
					new java.io.InputStreamJNIImpl(readAsciiStream_mid13.CallObject(this));
			return RETval;
		}

		
		public java.math.BigDecimal readBigDecimal()
		{
			java.math.BigDecimal RETval =
					new java.math.BigDecimal(readBigDecimal_mid14.CallObject(this));
			return RETval;
		}

		
		public java.io.InputStream readBinaryStream()
		{
			java.io.InputStream RETval =
					new java.io.InputStreamJNIImpl(readBinaryStream_mid15.CallObject(this));
			return RETval;
		}

		
		public java.sql.Blob readBlob()
		{
			Blob RETval =
					new BlobJNIImpl(readBlob_mid16.CallObject(this));
			return RETval;
		}

		
		public java.io.Reader readCharacterStream()
		{
			java.io.Reader RETval =
					new java.io.ReaderJNIImpl(readCharacterStream_mid17.CallObject(this));
			return RETval;
		}

		
		public java.sql.Clob readClob()
		{
			Clob RETval =
					new ClobJNIImpl(readClob_mid18.CallObject(this));
			return RETval;
		}

		
		public java.sql.Date readDate()
		{
			// java.sql.Date is a class rather than an interface, so its own wrapper constructor is
			// used instead of a *JNIImpl proxy. Time, Timestamp, String and BigDecimal follow the
			// same rule.
			Date RETval =
					new java.sql.Date(readDate_mid19.CallObject(this));
			return RETval;
		}

		
		public java.sql.NClob readNClob()
		{
			NClob RETval =
					new NClobJNIImpl(readNClob_mid20.CallObject(this));
			return RETval;
		}

		
		public java.lang.String readNString()
		{
			java.lang.String RETval =
					new java.lang.String(readNString_mid21.CallObject(this));
			return RETval;
		}

		
		public java.sql.RowId readRowId()
		{
			RowId RETval =
					new RowIdJNIImpl(readRowId_mid22.CallObject(this));
			return RETval;
		}

		
		public java.sql.SQLXML readSQLXML()
		{
			SQLXML RETval =
					new SQLXMLJNIImpl(readSQLXML_mid23.CallObject(this));
			return RETval;
		}

		
		public java.sql.Time readTime()
		{
			Time RETval =
					new java.sql.Time(readTime_mid24.CallObject(this));
			return RETval;
		}

		
		public java.sql.Timestamp readTimestamp()
		{
			Timestamp RETval =
					new java.sql.Timestamp(readTimestamp_mid25.CallObject(this));
			return RETval;
		}

		
		public java.net.URL readURL()
		{
			// java.net.URL is a concrete class, so it is wrapped directly, like Date.
			java.net.URL RETval =
					new java.net.URL(readURL_mid26.CallObject(this));
			return RETval;
		}
	}
}
