/*
 * Exposes a Java character encoder to C# by forwarding calls across JNI to the wrapped Java
 * object. The class reference and the method handles are looked up once, by name and JNI type
 * signature, in static fields that all instances share. The wrapper methods invoke these handles
 * with the wrapped reference as receiver. Primitive results come back directly, while object
 * results are rewrapped: encoders as CharsetEncoderJNIImpl, because this class is abstract, and
 * other references in their own wrapper types. On the Java side, encoding runs as reset, then
 * repeated encode calls, then flush, and the Java encoder checks that order.
 */
using Caffeine.Jni;


namespace java.nio.charset
{
    // A JNI implementation of java.nio.charset.CharsetEncoder
    public abstract class CharsetEncoder : java.lang.Object
    {
        // Construct a protected java.nio.charset.CharsetEncoder instance.
        protected CharsetEncoder(JConstructor ctr, params object[] args) : base(ctr, args)
        {
        }

        // Permit a java.nio.charset.CharsetEncoder instance to be cast to a J type.
        public CharsetEncoder(JObject other) : base(other)
        {
        }

        /// <summary>
        /// This is resolved when the type is first initialised. It must stay declared above the
        /// method handles, because static readonly initialisers run in textual order and each
        /// handle reads clazz.
        /// </summary>
        private static readonly JClass clazz = JClass.ForName("java/nio/charset/CharsetEncoder");

        /// <summary>
        /// The signature string picks the Java overload. The two encode entries share a name, and
        /// so do the two canEncode entries; they differ only in their descriptors. For example,
        /// (C)Z takes a char and returns a boolean, while (Ljava/lang/CharSequence;)Z takes a
        /// sequence.
        /// </summary>
        private static readonly JMethod charset_mid0 = clazz.GetMethod("charset", "()Ljava/nio/charset/Charset;");
        private static readonly JMethod encode_mid1 = clazz.GetMethod("encode", "(Ljava/nio/CharBuffer;)Ljava/nio/ByteBuffer;");
        private static readonly JMethod encode_mid2 = clazz.GetMethod("encode", "(Ljava/nio/CharBuffer;Ljava/nio/ByteBuffer;Z)Ljava/nio/charset/CoderResult;");
        private static readonly JMethod flush_mid3 = clazz.GetMethod("flush", "(Ljava/nio/ByteBuffer;)Ljava/nio/charset/CoderResult;");
        private static readonly JMethod reset_mid4 = clazz.GetMethod("reset", "()Ljava/nio/charset/CharsetEncoder;");
        private static readonly JMethod onMalformedInput_mid5 = clazz.GetMethod("onMalformedInput", "(Ljava/nio/charset/CodingErrorAction;)Ljava/nio/charset/CharsetEncoder;");
        private static readonly JMethod onUnmappableCharacter_mid6 = clazz.GetMethod("onUnmappableCharacter", "(Ljava/nio/charset/CodingErrorAction;)Ljava/nio/charset/CharsetEncoder;");
        private static readonly JMethod canEncode_mid7 = clazz.GetMethod("canEncode", "(C)Z");
        private static readonly JMethod canEncode_mid8 = clazz.GetMethod("canEncode", "(Ljava/lang/CharSequence;)Z");
        private static readonly JMethod isLegalReplacement_mid9 = clazz.GetMethod("isLegalReplacement", "([B)Z");
        private static readonly JMethod averageBytesPerChar_mid10 = clazz.GetMethod("averageBytesPerChar", "()F");
        private static readonly JMethod malformedInputAction_mid11 = clazz.GetMethod("malformedInputAction", "()Ljava/nio/charset/CodingErrorAction;");
        private static readonly JMethod maxBytesPerChar_mid12 = clazz.GetMethod("maxBytesPerChar", "()F");
        private static readonly JMethod replaceWith_mid13 = clazz.GetMethod("replaceWith", "([B)Ljava/nio/charset/CharsetEncoder;");
        private static readonly JMethod replacement_mid14 = clazz.GetMethod("replacement", "()[B");
        private static readonly JMethod unmappableCharacterAction_mid15 = clazz.GetMethod("unmappableCharacterAction", "()Ljava/nio/charset/CodingErrorAction;");

        // Returns the java.nio.charset.CharsetEncoder class for this JObject.
        public static JClass JClass
        {
            // Hands back the cached handle, so reading this property does no further lookup.
            get { return clazz; }
        }

        // Link to Java public final java.nio.charset.Charset java.nio.charset.CharsetEncoder.charset()
        public java.nio.charset.Charset charset()
        {
            
            // The returned reference is wrapped in CharsetJNIImpl so that callers can use it
            // through the Charset type.
            java.nio.charset.Charset objRetVal = new CharsetJNIImpl(charset_mid0.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public final java.nio.ByteBuffer java.nio.charset.CharsetEncoder.encode(java.nio.CharBuffer) throws java.nio.charset.CharacterCodingException
        public java.nio.ByteBuffer encode(java.nio.CharBuffer arg0)
        {

            return null;
        }
        // Link to Java public final java.nio.charset.CoderResult java.nio.charset.CharsetEncoder.encode(java.nio.CharBuffer,java.nio.ByteBuffer,boolean)
        public java.nio.charset.CoderResult encode(java.nio.CharBuffer arg0, java.nio.ByteBuffer arg1, bool arg2)
        {
            
            // arg2 is Java's endOfInput flag. Pass false while more input may follow and true on
            // the last call, then call flush. The CoderResult reports underflow, overflow or an
            // error; for example, overflow means arg1 is full and must be drained before calling
            // again.
            java.nio.charset.CoderResult objRetVal = new java.nio.charset.CoderResult(encode_mid2.CallObject((JObject)this, arg0, arg1, arg2));

            return objRetVal;
        }
        // Link to Java public final java.nio.charset.CoderResult java.nio.charset.CharsetEncoder.flush(java.nio.ByteBuffer)
        public java.nio.charset.CoderResult flush(java.nio.ByteBuffer arg0)
        {
            
            // The Java encoder accepts this only once encoding has been ended with endOfInput
            // true. It writes any remaining bytes into arg0.
            java.nio.charset.CoderResult objRetVal = new java.nio.charset.CoderResult(flush_mid3.CallObject((JObject)this, arg0));

            return objRetVal;
        }
        // Link to Java public final java.nio.charset.CharsetEncoder java.nio.charset.CharsetEncoder.reset()
        public java.nio.charset.CharsetEncoder reset()
        {
            // Java returns the same encoder object. It comes back in a fresh CharsetEncoderJNIImpl
            // because CharsetEncoder is abstract, so further calls can be chained on the result.
            java.nio.charset.CharsetEncoder objRetVal = new java.nio.charset.CharsetEncoderJNIImpl(reset_mid4.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public final java.nio.charset.CharsetEncoder java.nio.charset.CharsetEncoder.onMalformedInput(java.nio.charset.CodingErrorAction)
        public CharsetEncoder onMalformedInput(java.nio.charset.CodingErrorAction arg0)
        {
            
            // Sets the action for malformed input, which malformedInputAction reads back. Like
            // reset, it returns the same Java encoder in a new wrapper.
            java.nio.charset.CharsetEncoder objRetVal = new java.nio.charset.CharsetEncoderJNIImpl(onMalformedInput_mid5.CallObject((JObject)this, arg0));

            return objRetVal;
        }
        // Link to Java public final java.nio.charset.CharsetEncoder java.nio.charset.CharsetEncoder.onUnmappableCharacter(java.nio.charset.CodingErrorAction)
        public java.nio.charset.CharsetEncoder onUnmappableCharacter(java.nio.charset.CodingErrorAction arg0)
        {
            
            // Works like onMalformedInput, but for characters the charset cannot map;
            // unmappableCharacterAction reads the setting back.
            java.nio.charset.CharsetEncoder objRetVal = new java.nio.charset.CharsetEncoderJNIImpl(onUnmappableCharacter_mid6.CallObject((JObject)this, arg0));

            return objRetVal;
        }
        // Link to Java public boolean java.nio.charset.CharsetEncoder.canEncode(char)
        public virtual bool canEncode(char arg0)
        {
            
            // The char is passed as a single UTF-16 unit, so a lone surrogate cannot be tested
            // this way. Use the CharSequence overload for a full surrogate pair.
            bool retVal = canEncode_mid7.CallBoolean((JObject)this, arg0);

            return retVal;
        }
        // Link to Java public boolean java.nio.charset.CharsetEncoder.canEncode(java.lang.CharSequence)
        public virtual bool canEncode(java.lang.CharSequence arg0)
        {
            
            bool retVal = canEncode_mid8.CallBoolean((JObject)this, arg0);

            return retVal;
        }
        // Link to Java public boolean java.nio.charset.CharsetEncoder.isLegalReplacement(byte[])
        public virtual bool isLegalReplacement(byte[] arg0)
        {
            
            // Checks whether arg0 could be accepted by replaceWith for this encoder's charset.
            bool retVal = isLegalReplacement_mid9.CallBoolean((JObject)this, arg0);

            return retVal;
        }
        // Link to Java public final float java.nio.charset.CharsetEncoder.averageBytesPerChar()
        public float averageBytesPerChar()
        {
            float retVal = averageBytesPerChar_mid10.CallFloat((JObject)this);

            return retVal;
        }
        // Link to Java public java.nio.charset.CodingErrorAction java.nio.charset.CharsetEncoder.malformedInputAction()
        public virtual java.nio.charset.CodingErrorAction malformedInputAction()
        {
            java.nio.charset.CodingErrorAction objRetVal = new java.nio.charset.CodingErrorAction(malformedInputAction_mid11.CallObject((JObject)this));

            return objRetVal;
        }
        // Link to Java public final float java.nio.charset.CharsetEncoder.maxBytesPerChar()
        public float maxBytesPerChar()
        {
            // This is an upper bound, not an estimate. For example, sizing an output buffer for 10
            // chars at 3.0 gives 30 bytes, while averageBytesPerChar usually gives less.
            float retVal = maxBytesPerChar_mid12.CallFloat((JObject)this);

            return retVal;
        }
        // Link to Java public final java.nio.charset.CharsetEncoder java.nio.charset.CharsetEncoder.replaceWith(byte[])
        public java.nio.charset.CharsetEncoder replaceWith(byte[] arg0)
        {
            
            // The Java encoder rejects a byte array that isLegalReplacement would refuse. On
            // success, the same encoder comes back rewrapped, as with reset.
            java.nio.charset.CharsetEncoder objRetVal = new java.nio.charset.CharsetEncoderJNIImpl(replaceWith_mid13.CallObject((JObject)this, arg0));

            return objRetVal;
        }
        // Link to Java public final byte[] java.nio.charset.CharsetEncoder.replacement()
        public byte[] replacement()
        {
            // The Java byte array is wrapped in JByteArray, and its Elements are then cast through
            // object to byte[].
            JByteArray arrayRetVal = new JByteArray(replacement_mid14.CallObject((JObject)this));

            return (byte[])(object)arrayRetVal.Elements;
        }
        // Link to Java public java.nio.charset.CodingErrorAction java.nio.charset.CharsetEncoder.unmappableCharacterAction()
        public virtual java.nio.charset.CodingErrorAction unmappableCharacterAction()
        {
            java.nio.charset.CodingErrorAction objRetVal = new java.nio.charset.CodingErrorAction(unmappableCharacterAction_mid15.CallObject((JObject)this));

            return objRetVal;
        }
    }
}
