using System;

namespace java.sql
{
    /// <summary>
    /// Sealed wrapper used wherever a Java call yields something typed only as the SQLOutput
    /// interface.
    /// </summary>
    public sealed class SQLOutputJNIImpl : java.lang.Object, SQLOutput
    {
        static SQLOutputJNIImpl()
        {
            // Handles are resolved on the interface, so they apply to whatever class the wrapped
            // object has.
            clazz = Caffeine.Jni.JClass.ForName("java/sql/SQLOutput");
            writeObject_mid0 = clazz.GetMethod("writeObject", "(Ljava/sql/SQLData;)V");
            writeInt_mid1 = clazz.GetMethod("writeInt", "(I)V");
            // [B is a JNI byte array, unlike the single B used by writeByte.
            writeBytes_mid2 = clazz.GetMethod("writeBytes", "([B)V");
            writeFloat_mid3 = clazz.GetMethod("writeFloat", "(F)V");
            writeArray_mid4 = clazz.GetMethod("writeArray", "(Ljava/sql/Array;)V");
            writeString_mid5 = clazz.GetMethod("writeString", "(Ljava/lang/String;)V");
            writeBoolean_mid6 = clazz.GetMethod("writeBoolean", "(Z)V");
            writeByte_mid7 = clazz.GetMethod("writeByte", "(B)V");
            writeDouble_mid8 = clazz.GetMethod("writeDouble", "(D)V");
            writeLong_mid9 = clazz.GetMethod("writeLong", "(J)V");
            writeShort_mid10 = clazz.GetMethod("writeShort", "(S)V");
            writeRef_mid11 = clazz.GetMethod("writeRef", "(Ljava/sql/Ref;)V");
            writeBigDecimal_mid12 = clazz.GetMethod("writeBigDecimal", "(Ljava/math/BigDecimal;)V");
            // writeAsciiStream and writeBinaryStream share the descriptor
            // (Ljava/io/InputStream;)V, so only the method name selects between them.
            writeAsciiStream_mid13 = clazz.GetMethod("writeAsciiStream", "(Ljava/io/InputStream;)V");
            writeBinaryStream_mid14 = clazz.GetMethod("writeBinaryStream", "(Ljava/io/InputStream;)V");
            writeBlob_mid15 = clazz.GetMethod("writeBlob", "(Ljava/sql/Blob;)V");
            writeCharacterStream_mid16 = clazz.GetMethod("writeCharacterStream", "(Ljava/io/Reader;)V");
            writeClob_mid17 = clazz.GetMethod("writeClob", "(Ljava/sql/Clob;)V");
            writeDate_mid18 = clazz.GetMethod("writeDate", "(Ljava/sql/Date;)V");
            writeNClob_mid19 = clazz.GetMethod("writeNClob", "(Ljava/sql/NClob;)V");
            // Same descriptor as writeString; the name alone picks this Java method.
            writeNString_mid20 = clazz.GetMethod("writeNString", "(Ljava/lang/String;)V");
            writeRowId_mid21 = clazz.GetMethod("writeRowId", "(Ljava/sql/RowId;)V");
            writeSQLXML_mid22 = clazz.GetMethod("writeSQLXML", "(Ljava/sql/SQLXML;)V");
            writeStruct_mid23 = clazz.GetMethod("writeStruct", "(Ljava/sql/Struct;)V");
            writeTime_mid24 = clazz.GetMethod("writeTime", "(Ljava/sql/Time;)V");
            writeTimestamp_mid25 = clazz.GetMethod("writeTimestamp", "(Ljava/sql/Timestamp;)V");
            writeURL_mid26 = clazz.GetMethod("writeURL", "(Ljava/net/URL;)V");
        }

        /// <summary>
        /// Only constructor: it adopts an existing Java reference, since an interface cannot be
        /// instantiated.
        /// </summary>
        public SQLOutputJNIImpl(Caffeine.Jni.JObject other)
            : base(other)
        {
       
        }

        public static Caffeine.Jni.JClass JClass
        {
            get { return clazz; }
        }

        private static readonly Caffeine.Jni.JClass clazz;

        private static readonly Caffeine.Jni.JMethod writeObject_mid0;
        /// <summary>
        /// The descriptor Ljava/sql/SQLData; fixes the Java type the argument must have.
        /// </summary>
        public void writeObject(SQLData arg0)
        {
            writeObject_mid0.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeInt_mid1;
        public void writeInt(int arg0)
        {
            writeInt_mid1.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeBytes_mid2;
        /// <summary>
        /// The whole array is sent as the single argument matching the [B descriptor.
        /// </summary>
        public void writeBytes(byte[] arg0)
        {
            writeBytes_mid2.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeFloat_mid3;
        /// <summary>
        /// F in the descriptor is a JNI float, so the value goes through without conversion on this
        /// side.
        /// </summary>
        public void writeFloat(float arg0)
        {
            writeFloat_mid3.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeArray_mid4;
        /// <summary>
        /// The descriptor expects a java.sql.Array reference, so the argument is forwarded as that
        /// Java type.
        /// </summary>
        public void writeArray(Array arg0)
        {
            writeArray_mid4.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeString_mid5;
        public void writeString(java.lang.String arg0)
        {
            writeString_mid5.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeBoolean_mid6;
        /// <summary>
        /// Z is the JNI boolean code, and the C# bool is passed as the only argument.
        /// </summary>
        public void writeBoolean(bool arg0)
        {
            writeBoolean_mid6.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeByte_mid7;
        public void writeByte(byte arg0)
        {
            writeByte_mid7.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeDouble_mid8;
        /// <summary>
        /// D is the JNI double code.
        /// </summary>
        public void writeDouble(double arg0)
        {
            writeDouble_mid8.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeLong_mid9;
        /// <summary>
        /// J is the JNI long code, matching the 64-bit C# long.
        /// </summary>
        public void writeLong(long arg0)
        {
            writeLong_mid9.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeShort_mid10;
        /// <summary>
        /// S is the JNI short code.
        /// </summary>
        public void writeShort(short arg0)
        {
            writeShort_mid10.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeRef_mid11;
        /// <summary>
        /// The descriptor Ljava/sql/Ref; fixes the Java type expected here.
        /// </summary>
        public void writeRef(Ref arg0)
        {
            writeRef_mid11.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeBigDecimal_mid12;
        public void writeBigDecimal(java.math.BigDecimal arg0)
        {
            writeBigDecimal_mid12.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeAsciiStream_mid13;
        /// <summary>
        /// Sends a stream of ASCII data; the Java side reads it, not this wrapper.
        /// </summary>
        public void writeAsciiStream(java.io.InputStream arg0)
        {
            writeAsciiStream_mid13.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeBinaryStream_mid14;
        /// <summary>
        /// Same descriptor as writeAsciiStream, but bound to writeBinaryStream_mid14.
        /// </summary>
        public void writeBinaryStream(java.io.InputStream arg0)
        {
            writeBinaryStream_mid14.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeBlob_mid15;
        public void writeBlob(Blob arg0)
        {
            writeBlob_mid15.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeCharacterStream_mid16;
        public void writeCharacterStream(java.io.Reader arg0)
        {
            writeCharacterStream_mid16.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeClob_mid17;
        public void writeClob(Clob arg0)
        {
            writeClob_mid17.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeDate_mid18;
        /// <summary>
        /// The descriptor names java/sql/Date, so the Java side expects that type rather than
        /// java.util.Date.
        /// </summary>
        public void writeDate(Date arg0)
        {
            writeDate_mid18.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeNClob_mid19;
        public void writeNClob(NClob arg0)
        {
            writeNClob_mid19.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeNString_mid20;
        /// <summary>
        /// Same descriptor as writeString, bound to writeNString_mid20.
        /// </summary>
        public void writeNString(java.lang.String arg0)
        {
            writeNString_mid20.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeRowId_mid21;
        public void writeRowId(RowId arg0)
        {
            writeRowId_mid21.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeSQLXML_mid22;
        public void writeSQLXML(SQLXML arg0)
        {
            writeSQLXML_mid22.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeStruct_mid23;
        public void writeStruct(Struct arg0)
        {
            writeStruct_mid23.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeTime_mid24;
        public void writeTime(Time arg0)
        {
            writeTime_mid24.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeTimestamp_mid25;
        /// <summary>
        /// The descriptor names java/sql/Timestamp.
        /// </summary>
        public void writeTimestamp(Timestamp arg0)
        {
            writeTimestamp_mid25.CallVoid(this, arg0);
        }

        private static readonly Caffeine.Jni.JMethod writeURL_mid26;
        /// <summary>
        /// Last of the 27 handles; like the rest, it forwards one argument and returns nothing.
        /// </summary>
        public void writeURL(java.net.URL arg0)
        {
            writeURL_mid26.CallVoid(this, arg0);
        }
    } /* JAVA: java.sql.SQLOutput */
}
