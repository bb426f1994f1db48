/*
 * Proxy for a Java character decoder. The static constructor resolves every Java method handle by
 * name and JNI signature once, and each instance method forwards to its handle on the wrapped
 * object. Methods that return a decoder wrap the returned reference in a new
 * CharsetDecoderJNIImpl. As a result, chained configuration calls such as onMalformedInput
 * followed by replaceWith each yield a fresh proxy rather than this instance. Charset results are
 * wrapped in CharsetJNIImpl, and coding results in CoderResult proxies.
 */
using System;
using Caffeine.Jni;

namespace java.nio.charset
{
    public abstract class CharsetDecoder
        : java.lang.Object
    {
        private static readonly JClass clazz;
        private static readonly JMethod charset_mid0;
        private static readonly JMethod decode_mid1;
        private static readonly JMethod decode_mid2;
        private static readonly JMethod flush_mid3;
        private static readonly JMethod reset_mid4;
        private static readonly JMethod onMalformedInput_mid5;
        private static readonly JMethod onUnmappableCharacter_mid6;
        private static readonly JMethod malformedInputAction_mid7;
        private static readonly JMethod maxCharsPerByte_mid8;
        private static readonly JMethod replaceWith_mid9;
        private static readonly JMethod replacement_mid10;
        private static readonly JMethod unmappableCharacterAction_mid11;
        private static readonly JMethod averageCharsPerByte_mid12;
        private static readonly JMethod detectedCharset_mid13;
        private static readonly JMethod isAutoDetecting_mid14;
        private static readonly JMethod isCharsetDetected_mid15;
        static CharsetDecoder()
        {
            clazz = JClass.ForName("java/nio/charset/CharsetDecoder");
            charset_mid0 = clazz.GetMethod("charset", "()Ljava/nio/charset/Charset;");
            decode_mid1 = clazz.GetMethod("decode", "(Ljava/nio/ByteBuffer;Ljava/nio/CharBuffer;Z)Ljava/nio/charset/CoderResult;");
            decode_mid2 = clazz.GetMethod("decode", "(Ljava/nio/ByteBuffer;)Ljava/nio/CharBuffer;");
            flush_mid3 = clazz.GetMethod("flush", "(Ljava/nio/CharBuffer;)Ljava/nio/charset/CoderResult;");
            reset_mid4 = clazz.GetMethod("reset", "()Ljava/nio/charset/CharsetDecoder;");
            onMalformedInput_mid5 = clazz.GetMethod("onMalformedInput", "(Ljava/nio/charset/CodingErrorAction;)Ljava/nio/charset/CharsetDecoder;");
            onUnmappableCharacter_mid6 = clazz.GetMethod("onUnmappableCharacter", "(Ljava/nio/charset/CodingErrorAction;)Ljava/nio/charset/CharsetDecoder;");
            malformedInputAction_mid7 = clazz.GetMethod("malformedInputAction", "()Ljava/nio/charset/CodingErrorAction;");
            maxCharsPerByte_mid8 = clazz.GetMethod("maxCharsPerByte", "()F");
            replaceWith_mid9 = clazz.GetMethod("replaceWith", "(Ljava/lang/String;)Ljava/nio/charset/CharsetDecoder;");
            replacement_mid10 = clazz.GetMethod("replacement", "()Ljava/lang/String;");
            unmappableCharacterAction_mid11 = clazz.GetMethod("unmappableCharacterAction", "()Ljava/nio/charset/CodingErrorAction;");
            averageCharsPerByte_mid12 = clazz.GetMethod("averageCharsPerByte", "()F");
            detectedCharset_mid13 = clazz.GetMethod("detectedCharset", "()Ljava/nio/charset/Charset;");
            isAutoDetecting_mid14 = clazz.GetMethod("isAutoDetecting", "()Z");
            isCharsetDetected_mid15 = clazz.GetMethod("isCharsetDetected", "()Z");
        }

        /// <summary>
        /// Used by subclasses to construct a new Java decoder through a given constructor handle.
        /// </summary>
        protected CharsetDecoder(JConstructor ctr, params object[] args)
            : base(ctr, args)
        {
        }

        /// <summary>
        /// Adopts an existing Java decoder reference instead of creating one.
        /// </summary>
        public CharsetDecoder(JObject other)
            : base(other)
        {
        }
        public static JClass JClass
        {
            get { return clazz; }
        }




        public Charset charset()
        {
            return new CharsetJNIImpl(charset_mid0.CallObject(this));
        }
        /// <summary>
        /// Incremental decode: the Java side consumes bytes from arg0 into arg1, and arg2 tells it
        /// whether any more input follows. The returned CoderResult says whether decoding stopped
        /// on underflow, on overflow or on an error.
        /// </summary>
        public CoderResult decode(ByteBuffer arg0, CharBuffer arg1, System.Boolean arg2)
        {
            return new CoderResult(decode_mid1.CallObject(this, new object[] {arg0,arg1,arg2}));
        }
        public CharBuffer decode(ByteBuffer arg0)
        {
            return null;
        }
        /// <summary>
        /// Called after the final decode with arg2 set to true, so the decoder can write any
        /// remaining chars into arg0.
        /// </summary>
        public CoderResult flush(CharBuffer arg0)
        {
            return new CoderResult(flush_mid3.CallObject(this, new object[] {arg0}));
        }
        /// <summary>
        /// Clears the decoder's internal state before a new input. The Java decoder comes back
        /// wrapped in a new proxy so that calls can chain.
        /// </summary>
        public CharsetDecoder reset()
        {
            return new CharsetDecoderJNIImpl(reset_mid4.CallObject(this));
        }
        /// <summary>
        /// Sets the action taken on malformed byte sequences and returns a new proxy over the same
        /// Java decoder.
        /// </summary>
        public CharsetDecoder onMalformedInput(CodingErrorAction arg0)
        {
            return new CharsetDecoderJNIImpl(onMalformedInput_mid5.CallObject(this, new object[] {arg0}));
        }
        public CharsetDecoder onUnmappableCharacter(CodingErrorAction arg0)
        {
            return new CharsetDecoderJNIImpl(onUnmappableCharacter_mid6.CallObject(this, new object[] {arg0}));
        }
        public virtual CodingErrorAction malformedInputAction()
        {
            return new CodingErrorAction(malformedInputAction_mid7.CallObject(this));
        }
        /// <summary>
        /// Returned as a C# float through CallFloat, matching the Java F signature.
        /// </summary>
        public System.Single maxCharsPerByte()
        {
            return maxCharsPerByte_mid8.CallFloat(this);
        }
        /// <summary>
        /// Changes the string substituted when the error action is REPLACE, and returns a new proxy
        /// over the decoder.
        /// </summary>
        public CharsetDecoder replaceWith(java.lang.String arg0)
        {
            return new CharsetDecoderJNIImpl(replaceWith_mid9.CallObject(this, new object[] {arg0}));
        }
        public java.lang.String replacement()
        {
            return new java.lang.String(replacement_mid10.CallObject(this));
        }
        /// <summary>
        /// Virtual, so a subclass proxy may override how the current action is read.
        /// </summary>
        public virtual CodingErrorAction unmappableCharacterAction()
        {
            return new CodingErrorAction(unmappableCharacterAction_mid11.CallObject(this));
        }
        public System.Single averageCharsPerByte()
        {
            return averageCharsPerByte_mid12.CallFloat(this);
        }
        /// <summary>
        /// Meaningful for auto-detecting decoders, which isAutoDetecting reports. The result is
        /// wrapped as a CharsetJNIImpl.
        /// </summary>
        public virtual Charset detectedCharset()
        {
            return new CharsetJNIImpl(detectedCharset_mid13.CallObject(this));
        }
        public virtual System.Boolean isAutoDetecting()
        {
            return isAutoDetecting_mid14.CallBoolean(this);
        }
        public virtual System.Boolean isCharsetDetected()
        {
            return isCharsetDetected_mid15.CallBoolean(this);
        }
    }
}
