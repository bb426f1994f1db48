/*
 * Exposes the static array utilities of the Java class java.util.Arrays to C# through JNI-style
 * calls. A static constructor resolves the Java class once, then looks up each overload by name
 * and JNI type descriptor and keeps the handles in readonly fields. Every static wrapper only
 * forwards its arguments to one of those handles with a null receiver. Java object results are
 * rewrapped: strings as java.lang.String, arrays through the matching typed array wrapper's
 * Elements, and the asList result as ListJNIImpl. No state changes after type initialization,
 * which C# runs before any static member is first used.
 */
using System;
using System.Collections.Generic;
using Caffeine.Jni;

namespace java.util
{
    public class Arrays : java.lang.Object {

        /// <summary>
        /// Handle for java.util.Arrays, assigned once in the static constructor and returned by the
        /// JClass property; every method handle below is looked up on it.
        /// </summary>
        private static readonly JClass clazz;

        /// <summary>
        /// Handles are numbered in lookup order, not grouped by element type, so equals_mid0 is the
        /// char[] overload and equals_mid3 the Object[] one. Each wrapper must use the field whose
        /// descriptor in the static constructor matches its own parameter types, or the arguments
        /// reach Java as the wrong types.
        /// </summary>
        private static readonly JMethod equals_mid0;
        private static readonly JMethod equals_mid1;
        private static readonly JMethod equals_mid2;
        private static readonly JMethod equals_mid3;
        private static readonly JMethod equals_mid4;
        private static readonly JMethod equals_mid5;
        private static readonly JMethod equals_mid6;
        private static readonly JMethod equals_mid7;
        private static readonly JMethod equals_mid8;
        /// <summary>
        /// toString handles 9 to 17, one per element type; the only way to tell which type a field
        /// serves is its descriptor, e.g. toString_mid9 takes [Z, a boolean array.
        /// </summary>
        private static readonly JMethod toString_mid9;
        private static readonly JMethod toString_mid10;
        private static readonly JMethod toString_mid11;
        private static readonly JMethod toString_mid12;
        private static readonly JMethod toString_mid13;
        private static readonly JMethod toString_mid14;
        private static readonly JMethod toString_mid15;
        private static readonly JMethod toString_mid16;
        private static readonly JMethod toString_mid17;
        /// <summary>
        /// hashCode handles 18 to 26, again one per element type, in an order unrelated to the
        /// toString and equals fields above.
        /// </summary>
        private static readonly JMethod hashCode_mid18;
        private static readonly JMethod hashCode_mid19;
        private static readonly JMethod hashCode_mid20;
        private static readonly JMethod hashCode_mid21;
        private static readonly JMethod hashCode_mid22;
        private static readonly JMethod hashCode_mid23;
        private static readonly JMethod hashCode_mid24;
        private static readonly JMethod hashCode_mid25;
        private static readonly JMethod hashCode_mid26;
        /// <summary>
        /// copyOf handles 27 to 36: eight primitive element types plus two Object[] forms, one of
        /// which also takes the Class of the array to create.
        /// </summary>
        private static readonly JMethod copyOf_mid27;
        private static readonly JMethod copyOf_mid28;
        private static readonly JMethod copyOf_mid29;
        private static readonly JMethod copyOf_mid30;
        private static readonly JMethod copyOf_mid31;
        private static readonly JMethod copyOf_mid32;
        private static readonly JMethod copyOf_mid33;
        private static readonly JMethod copyOf_mid34;
        private static readonly JMethod copyOf_mid35;
        private static readonly JMethod copyOf_mid36;
        /// <summary>
        /// copyOfRange handles 37 to 46 follow the same split as copyOf: eight primitive types and
        /// two Object[] forms, one with a Class argument.
        /// </summary>
        private static readonly JMethod copyOfRange_mid37;
        private static readonly JMethod copyOfRange_mid38;
        private static readonly JMethod copyOfRange_mid39;
        private static readonly JMethod copyOfRange_mid40;
        private static readonly JMethod copyOfRange_mid41;
        private static readonly JMethod copyOfRange_mid42;
        private static readonly JMethod copyOfRange_mid43;
        private static readonly JMethod copyOfRange_mid44;
        private static readonly JMethod copyOfRange_mid45;
        private static readonly JMethod copyOfRange_mid46;
        /// <summary>
        /// Single handle; its Java method is variadic, but varargs appear as one array parameter at
        /// the descriptor level.
        /// </summary>
        private static readonly JMethod asList_mid47;
        /// <summary>
        /// fill handles 48 to 65: each of the eight primitive types and Object has a whole-array
        /// form and a range form, giving 18 handles.
        /// </summary>
        private static readonly JMethod fill_mid48;
        private static readonly JMethod fill_mid49;
        private static readonly JMethod fill_mid50;
        private static readonly JMethod fill_mid51;
        private static readonly JMethod fill_mid52;
        private static readonly JMethod fill_mid53;
        private static readonly JMethod fill_mid54;
        private static readonly JMethod fill_mid55;
        private static readonly JMethod fill_mid56;
        private static readonly JMethod fill_mid57;
        private static readonly JMethod fill_mid58;
        private static readonly JMethod fill_mid59;
        private static readonly JMethod fill_mid60;
        private static readonly JMethod fill_mid61;
        private static readonly JMethod fill_mid62;
        private static readonly JMethod fill_mid63;
        private static readonly JMethod fill_mid64;
        private static readonly JMethod fill_mid65;
        /// <summary>
        /// binarySearch handles 66 to 83: seven primitive types with whole and range forms, plus
        /// four Object[] forms with and without range and Comparator; there is no boolean form.
        /// </summary>
        private static readonly JMethod binarySearch_mid66;
        private static readonly JMethod binarySearch_mid67;
        private static readonly JMethod binarySearch_mid68;
        private static readonly JMethod binarySearch_mid69;
        private static readonly JMethod binarySearch_mid70;
        private static readonly JMethod binarySearch_mid71;
        private static readonly JMethod binarySearch_mid72;
        private static readonly JMethod binarySearch_mid73;
        private static readonly JMethod binarySearch_mid74;
        private static readonly JMethod binarySearch_mid75;
        private static readonly JMethod binarySearch_mid76;
        private static readonly JMethod binarySearch_mid77;
        private static readonly JMethod binarySearch_mid78;
        private static readonly JMethod binarySearch_mid79;
        private static readonly JMethod binarySearch_mid80;
        private static readonly JMethod binarySearch_mid81;
        private static readonly JMethod binarySearch_mid82;
        private static readonly JMethod binarySearch_mid83;
        /// <summary>
        /// sort handles 84 to 101 mirror binarySearch's split: seven primitive types with whole and
        /// range forms plus four Object[] forms.
        /// </summary>
        private static readonly JMethod sort_mid84;
        private static readonly JMethod sort_mid85;
        private static readonly JMethod sort_mid86;
        private static readonly JMethod sort_mid87;
        private static readonly JMethod sort_mid88;
        private static readonly JMethod sort_mid89;
        private static readonly JMethod sort_mid90;
        private static readonly JMethod sort_mid91;
        private static readonly JMethod sort_mid92;
        private static readonly JMethod sort_mid93;
        private static readonly JMethod sort_mid94;
        private static readonly JMethod sort_mid95;
        private static readonly JMethod sort_mid96;
        private static readonly JMethod sort_mid97;
        private static readonly JMethod sort_mid98;
        private static readonly JMethod sort_mid99;
        private static readonly JMethod sort_mid100;
        private static readonly JMethod sort_mid101;
        /// <summary>
        /// The deep variants take only Object[] and recurse into elements that are themselves
        /// arrays.
        /// </summary>
        private static readonly JMethod deepEquals_mid102;
        private static readonly JMethod deepHashCode_mid103;
        private static readonly JMethod deepToString_mid104;

    	/// <summary>
    	/// Runs once, before the first static member access or instance creation. If any lookup
    	/// throws, C# reports a TypeInitializationException and the whole type stays unusable, so a
    	/// single bad descriptor disables every wrapper, not only its own.
    	/// </summary>
    	static Arrays() {
    		// The class name uses slashes, the internal form JNI expects, not the dotted Java
    		// name.
    		clazz = JClass.ForName("java/util/Arrays");
            // Read "([C[C)Z" as two char arrays in, boolean out: [ marks an array, and C, S, I, J,
            // F, D, Z, B stand for char, short, int, long, float, double, boolean and byte.
            equals_mid0 = clazz.GetStaticMethod("equals", "([C[C)Z");
            equals_mid1 = clazz.GetStaticMethod("equals", "([S[S)Z");
            equals_mid2 = clazz.GetStaticMethod("equals", "([I[I)Z");
            // Reference arrays use L, the slash name and a semicolon; since Java arrays are
            // covariant, this overload accepts String[] or any other reference array on the Java
            // side.
            equals_mid3 = clazz.GetStaticMethod("equals", "([Ljava/lang/Object;[Ljava/lang/Object;)Z");
            equals_mid4 = clazz.GetStaticMethod("equals", "([F[F)Z");
            equals_mid5 = clazz.GetStaticMethod("equals", "([D[D)Z");
            equals_mid6 = clazz.GetStaticMethod("equals", "([Z[Z)Z");
            equals_mid7 = clazz.GetStaticMethod("equals", "([B[B)Z");
            equals_mid8 = clazz.GetStaticMethod("equals", "([J[J)Z");
            toString_mid9 = clazz.GetStaticMethod("toString", "([Z)Ljava/lang/String;");
            toString_mid10 = clazz.GetStaticMethod("toString", "([F)Ljava/lang/String;");
            toString_mid11 = clazz.GetStaticMethod("toString", "([D)Ljava/lang/String;");
            toString_mid12 = clazz.GetStaticMethod("toString", "([Ljava/lang/Object;)Ljava/lang/String;");
            toString_mid13 = clazz.GetStaticMethod("toString", "([J)Ljava/lang/String;");
            toString_mid14 = clazz.GetStaticMethod("toString", "([I)Ljava/lang/String;");
            toString_mid15 = clazz.GetStaticMethod("toString", "([S)Ljava/lang/String;");
            toString_mid16 = clazz.GetStaticMethod("toString", "([C)Ljava/lang/String;");
            toString_mid17 = clazz.GetStaticMethod("toString", "([B)Ljava/lang/String;");
            hashCode_mid18 = clazz.GetStaticMethod("hashCode", "([B)I");
            hashCode_mid19 = clazz.GetStaticMethod("hashCode", "([Z)I");
            hashCode_mid20 = clazz.GetStaticMethod("hashCode", "([F)I");
            hashCode_mid21 = clazz.GetStaticMethod("hashCode", "([D)I");
            hashCode_mid22 = clazz.GetStaticMethod("hashCode", "([Ljava/lang/Object;)I");
            hashCode_mid23 = clazz.GetStaticMethod("hashCode", "([J)I");
            hashCode_mid24 = clazz.GetStaticMethod("hashCode", "([I)I");
            hashCode_mid25 = clazz.GetStaticMethod("hashCode", "([S)I");
            hashCode_mid26 = clazz.GetStaticMethod("hashCode", "([C)I");
            // "([II)[I" is an int array and an int length in, and a new int array out.
            copyOf_mid27 = clazz.GetStaticMethod("copyOf", "([II)[I");
            copyOf_mid28 = clazz.GetStaticMethod("copyOf", "([SI)[S");
            copyOf_mid29 = clazz.GetStaticMethod("copyOf", "([JI)[J");
            copyOf_mid30 = clazz.GetStaticMethod("copyOf", "([BI)[B");
            // The trailing Ljava/lang/Class; is the class of the array to create, not of its
            // elements.
            copyOf_mid31 = clazz.GetStaticMethod("copyOf", "([Ljava/lang/Object;ILjava/lang/Class;)[Ljava/lang/Object;");
            copyOf_mid32 = clazz.GetStaticMethod("copyOf", "([Ljava/lang/Object;I)[Ljava/lang/Object;");
            copyOf_mid33 = clazz.GetStaticMethod("copyOf", "([ZI)[Z");
            copyOf_mid34 = clazz.GetStaticMethod("copyOf", "([DI)[D");
            copyOf_mid35 = clazz.GetStaticMethod("copyOf", "([FI)[F");
            copyOf_mid36 = clazz.GetStaticMethod("copyOf", "([CI)[C");
            copyOfRange_mid37 = clazz.GetStaticMethod("copyOfRange", "([ZII)[Z");
            copyOfRange_mid38 = clazz.GetStaticMethod("copyOfRange", "([DII)[D");
            copyOfRange_mid39 = clazz.GetStaticMethod("copyOfRange", "([JII)[J");
            copyOfRange_mid40 = clazz.GetStaticMethod("copyOfRange", "([FII)[F");
            copyOfRange_mid41 = clazz.GetStaticMethod("copyOfRange", "([CII)[C");
            copyOfRange_mid42 = clazz.GetStaticMethod("copyOfRange", "([Ljava/lang/Object;II)[Ljava/lang/Object;");
            copyOfRange_mid43 = clazz.GetStaticMethod("copyOfRange", "([Ljava/lang/Object;IILjava/lang/Class;)[Ljava/lang/Object;");
            copyOfRange_mid44 = clazz.GetStaticMethod("copyOfRange", "([BII)[B");
            copyOfRange_mid45 = clazz.GetStaticMethod("copyOfRange", "([SII)[S");
            copyOfRange_mid46 = clazz.GetStaticMethod("copyOfRange", "([III)[I");
            // The descriptor returns java.util.List, which the asList wrapper rewraps as
            // ListJNIImpl.
            asList_mid47 = clazz.GetStaticMethod("asList", "([Ljava/lang/Object;)Ljava/util/List;");
            // Range forms put fromIndex and toIndex, both I, between the array and the value; V
            // means the method returns nothing.
            fill_mid48 = clazz.GetStaticMethod("fill", "([SIIS)V");
            fill_mid49 = clazz.GetStaticMethod("fill", "([II)V");
            fill_mid50 = clazz.GetStaticMethod("fill", "([IIII)V");
            fill_mid51 = clazz.GetStaticMethod("fill", "([SS)V");
            fill_mid52 = clazz.GetStaticMethod("fill", "([DD)V");
            fill_mid53 = clazz.GetStaticMethod("fill", "([DIID)V");
            fill_mid54 = clazz.GetStaticMethod("fill", "([FF)V");
            fill_mid55 = clazz.GetStaticMethod("fill", "([FIIF)V");
            fill_mid56 = clazz.GetStaticMethod("fill", "([Ljava/lang/Object;Ljava/lang/Object;)V");
            fill_mid57 = clazz.GetStaticMethod("fill", "([Ljava/lang/Object;IILjava/lang/Object;)V");
            fill_mid58 = clazz.GetStaticMethod("fill", "([CC)V");
            fill_mid59 = clazz.GetStaticMethod("fill", "([CIIC)V");
            fill_mid60 = clazz.GetStaticMethod("fill", "([BB)V");
            fill_mid61 = clazz.GetStaticMethod("fill", "([BIIB)V");
            fill_mid62 = clazz.GetStaticMethod("fill", "([ZZ)V");
            fill_mid63 = clazz.GetStaticMethod("fill", "([ZIIZ)V");
            fill_mid64 = clazz.GetStaticMethod("fill", "([JJ)V");
            fill_mid65 = clazz.GetStaticMethod("fill", "([JIIJ)V");
            binarySearch_mid66 = clazz.GetStaticMethod("binarySearch", "([CC)I");
            binarySearch_mid67 = clazz.GetStaticMethod("binarySearch", "([CIIC)I");
            binarySearch_mid68 = clazz.GetStaticMethod("binarySearch", "([JJ)I");
            binarySearch_mid69 = clazz.GetStaticMethod("binarySearch", "([BB)I");
            binarySearch_mid70 = clazz.GetStaticMethod("binarySearch", "([BIIB)I");
            binarySearch_mid71 = clazz.GetStaticMethod("binarySearch", "([DD)I");
            binarySearch_mid72 = clazz.GetStaticMethod("binarySearch", "([II)I");
            binarySearch_mid73 = clazz.GetStaticMethod("binarySearch", "([IIII)I");
            binarySearch_mid74 = clazz.GetStaticMethod("binarySearch", "([JIIJ)I");
            binarySearch_mid75 = clazz.GetStaticMethod("binarySearch", "([SS)I");
            binarySearch_mid76 = clazz.GetStaticMethod("binarySearch", "([SIIS)I");
            binarySearch_mid77 = clazz.GetStaticMethod("binarySearch", "([FIIF)I");
            binarySearch_mid78 = clazz.GetStaticMethod("binarySearch", "([Ljava/lang/Object;Ljava/lang/Object;)I");
            binarySearch_mid79 = clazz.GetStaticMethod("binarySearch", "([Ljava/lang/Object;IILjava/lang/Object;)I");
            // The Comparator overloads add Ljava/util/Comparator; after the key, matching the
            // wrapper's last parameter.
            binarySearch_mid80 = clazz.GetStaticMethod("binarySearch", "([Ljava/lang/Object;Ljava/lang/Object;Ljava/util/Comparator;)I");
            binarySearch_mid81 = clazz.GetStaticMethod("binarySearch", "([Ljava/lang/Object;IILjava/lang/Object;Ljava/util/Comparator;)I");
            binarySearch_mid82 = clazz.GetStaticMethod("binarySearch", "([FF)I");
            binarySearch_mid83 = clazz.GetStaticMethod("binarySearch", "([DIID)I");
            // Every sort descriptor ends in V: the array argument is sorted in place on the Java
            // side and nothing is returned.
            sort_mid84 = clazz.GetStaticMethod("sort", "([D)V");
            sort_mid85 = clazz.GetStaticMethod("sort", "([F)V");
            sort_mid86 = clazz.GetStaticMethod("sort", "([Ljava/lang/Object;Ljava/util/Comparator;)V");
            sort_mid87 = clazz.GetStaticMethod("sort", "([FII)V");
            sort_mid88 = clazz.GetStaticMethod("sort", "([Ljava/lang/Object;)V");
            sort_mid89 = clazz.GetStaticMethod("sort", "([DII)V");
            sort_mid90 = clazz.GetStaticMethod("sort", "([Ljava/lang/Object;II)V");
            sort_mid91 = clazz.GetStaticMethod("sort", "([SII)V");
            sort_mid92 = clazz.GetStaticMethod("sort", "([S)V");
            sort_mid93 = clazz.GetStaticMethod("sort", "([JII)V");
            sort_mid94 = clazz.GetStaticMethod("sort", "([J)V");
            sort_mid95 = clazz.GetStaticMethod("sort", "([BII)V");
            sort_mid96 = clazz.GetStaticMethod("sort", "([B)V");
            sort_mid97 = clazz.GetStaticMethod("sort", "([CII)V");
            sort_mid98 = clazz.GetStaticMethod("sort", "([C)V");
            sort_mid99 = clazz.GetStaticMethod("sort", "([Ljava/lang/Object;IILjava/util/Comparator;)V");
            sort_mid100 = clazz.GetStaticMethod("sort", "([I)V");
            sort_mid101 = clazz.GetStaticMethod("sort", "([III)V");
            // The three deep lookups close the table; after this line every readonly handle field
            // is assigned.
            deepEquals_mid102 = clazz.GetStaticMethod("deepEquals", "([Ljava/lang/Object;[Ljava/lang/Object;)Z");
            deepHashCode_mid103 = clazz.GetStaticMethod("deepHashCode", "([Ljava/lang/Object;)I");
            deepToString_mid104 = clazz.GetStaticMethod("deepToString", "([Ljava/lang/Object;)Ljava/lang/String;");
        }

        /// <summary>
        /// Forwards a constructor handle and its arguments unchanged to the base constructor.
        /// </summary>
        protected Arrays(JConstructor ctr, params object[] args): base(ctr, args) {}

        /// <summary>
        /// Wraps an existing Java object reference by passing it to the base constructor.
        /// </summary>
        public Arrays(JObject other) : base(other) {}

        /// <summary>
        /// Reading this property triggers the static constructor if it has not yet run, so all 105
        /// method lookups complete before the class handle is returned.
        /// </summary>
        public static JClass JClass {
            get {
                return clazz;
            }
        }

        /// <summary>
        /// The null first argument fills the receiver slot, which a static Java method does not
        /// use. Java returns true when both arrays are null, or both have the same length and equal
        /// elements at each index: {'a','b'} against {'a','b'} is true, against {'a'} false.
        /// </summary>
        public static bool equals(char[] @arg0,char[] @arg1) {
            return equals_mid0.CallBoolean(null, @arg0, @arg1);
        }

        public static bool equals(short[] @arg0,short[] @arg1) {
            return equals_mid1.CallBoolean(null, @arg0, @arg1);
        }

        public static bool equals(int[] @arg0,int[] @arg1) {
            return equals_mid2.CallBoolean(null, @arg0, @arg1);
        }

        /// <summary>
        /// Elements are compared with their own equals method; a null element matches only null.
        /// With two arguments the C# compiler keeps each array as its own argument, so no cast is
        /// needed here.
        /// </summary>
        public static bool equals(global::java.lang.Object[] @arg0,global::java.lang.Object[] @arg1) {
            return equals_mid3.CallBoolean(null, @arg0, @arg1);
        }

        /// <summary>
        /// Java compares floats by bit pattern here, not with ==, so NaN equals NaN while 0.0f and
        /// -0.0f do not match; the double overload behaves the same.
        /// </summary>
        public static bool equals(float[] @arg0,float[] @arg1) {
            return equals_mid4.CallBoolean(null, @arg0, @arg1);
        }

        public static bool equals(double[] @arg0,double[] @arg1) {
            return equals_mid5.CallBoolean(null, @arg0, @arg1);
        }

        public static bool equals(bool[] @arg0,bool[] @arg1) {
            return equals_mid6.CallBoolean(null, @arg0, @arg1);
        }

        public static bool equals(byte[] @arg0,byte[] @arg1) {
            return equals_mid7.CallBoolean(null, @arg0, @arg1);
        }

        public static bool equals(long[] @arg0,long[] @arg1) {
            return equals_mid8.CallBoolean(null, @arg0, @arg1);
        }

        /// <summary>
        /// Java formats the elements as "[true, false]", an empty array as "[]" and a null array as
        /// "null"; the returned Java string is wrapped in java.lang.String.
        /// </summary>
        public static global::java.lang.String toString(bool[] @arg0) {
            return new global::java.lang.String(toString_mid9.CallObject(null, @arg0));
        }

        public static global::java.lang.String toString(float[] @arg0) {
            return new global::java.lang.String(toString_mid10.CallObject(null, @arg0));
        }

        public static global::java.lang.String toString(double[] @arg0) {
            return new global::java.lang.String(toString_mid11.CallObject(null, @arg0));
        }

        /// <summary>
        /// The cast to object keeps the array as one argument: if the call's trailing parameter is
        /// a params object[], an uncast java.lang.Object[] converts to it directly through array
        /// covariance and its elements would be sent as separate arguments.
        /// </summary>
        public static global::java.lang.String toString(global::java.lang.Object[] @arg0) {
            return new global::java.lang.String(toString_mid12.CallObject(null, (object)@arg0));
        }

        public static global::java.lang.String toString(long[] @arg0) {
            return new global::java.lang.String(toString_mid13.CallObject(null, @arg0));
        }

        public static global::java.lang.String toString(int[] @arg0) {
            return new global::java.lang.String(toString_mid14.CallObject(null, @arg0));
        }

        public static global::java.lang.String toString(short[] @arg0) {
            return new global::java.lang.String(toString_mid15.CallObject(null, @arg0));
        }

        public static global::java.lang.String toString(char[] @arg0) {
            return new global::java.lang.String(toString_mid16.CallObject(null, @arg0));
        }

        public static global::java.lang.String toString(byte[] @arg0) {
            return new global::java.lang.String(toString_mid17.CallObject(null, @arg0));
        }

        /// <summary>
        /// Java returns 0 for a null array, and arrays that equals treats as equal always get the
        /// same hash.
        /// </summary>
        public static int hashCode(byte[] @arg0) {
            return hashCode_mid18.CallInt(null, @arg0);
        }

        public static int hashCode(bool[] @arg0) {
            return hashCode_mid19.CallInt(null, @arg0);
        }

        public static int hashCode(float[] @arg0) {
            return hashCode_mid20.CallInt(null, @arg0);
        }

        public static int hashCode(double[] @arg0) {
            return hashCode_mid21.CallInt(null, @arg0);
        }

        /// <summary>
        /// Cast to object for the same single-argument reason as toString; each element's hashCode
        /// is combined, with a null element counting as 0.
        /// </summary>
        public static int hashCode(global::java.lang.Object[] @arg0) {
            return hashCode_mid22.CallInt(null, (object)@arg0);
        }

        public static int hashCode(long[] @arg0) {
            return hashCode_mid23.CallInt(null, @arg0);
        }

        /// <summary>
        /// Java starts at 1 and applies result = 31 * result + element: for {1, 2} that is 31 * 1 +
        /// 1 = 32, then 31 * 32 + 2 = 994.
        /// </summary>
        public static int hashCode(int[] @arg0) {
            return hashCode_mid24.CallInt(null, @arg0);
        }

        public static int hashCode(short[] @arg0) {
            return hashCode_mid25.CallInt(null, @arg0);
        }

        public static int hashCode(char[] @arg0) {
            return hashCode_mid26.CallInt(null, @arg0);
        }

        /// <summary>
        /// The new length may differ from the old: copyOf({1,2,3}, 5) gives {1,2,3,0,0} and
        /// copyOf({1,2,3}, 2) gives {1,2}. A negative length makes Java throw
        /// NegativeArraySizeException. The Java result is rewrapped as JIntArray and its Elements
        /// cast to int[].
        /// </summary>
        public static int[] copyOf(int[] @arg0,int @arg1) {
            return (int[])new JIntArray(copyOf_mid27.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static short[] copyOf(short[] @arg0,int @arg1) {
            return (short[])new JShortArray(copyOf_mid28.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static long[] copyOf(long[] @arg0,int @arg1) {
            return (long[])new JLongArray(copyOf_mid29.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static byte[] copyOf(byte[] @arg0,int @arg1) {
            return (byte[])new JByteArray(copyOf_mid30.CallObject(null, @arg0, @arg1)).Elements;
        }

        /// <summary>
        /// The Class is the array type, such as String[], not the element type; copying an element
        /// the new array cannot hold makes Java throw ArrayStoreException. Padding slots are null.
        /// </summary>
        public static global::java.lang.Object[] copyOf(global::java.lang.Object[] @arg0,int @arg1,global::java.lang.Class @arg2) {
            return (global::java.lang.Object[])new JObjectArray(copyOf_mid31.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static global::java.lang.Object[] copyOf(global::java.lang.Object[] @arg0,int @arg1) {
            return (global::java.lang.Object[])new JObjectArray(copyOf_mid32.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static bool[] copyOf(bool[] @arg0,int @arg1) {
            return (bool[])new JBooleanArray(copyOf_mid33.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static double[] copyOf(double[] @arg0,int @arg1) {
            return (double[])new JDoubleArray(copyOf_mid34.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static float[] copyOf(float[] @arg0,int @arg1) {
            return (float[])new JFloatArray(copyOf_mid35.CallObject(null, @arg0, @arg1)).Elements;
        }

        public static char[] copyOf(char[] @arg0,int @arg1) {
            return (char[])new JCharArray(copyOf_mid36.CallObject(null, @arg0, @arg1)).Elements;
        }

        /// <summary>
        /// fromIndex is inclusive and toIndex exclusive, and toIndex may pass the end, padding with
        /// false: copyOfRange({a,b,c,d}, 1, 3) yields {b,c}. Java throws IllegalArgumentException
        /// if fromIndex exceeds toIndex and ArrayIndexOutOfBoundsException if fromIndex is negative
        /// or past the length.
        /// </summary>
        public static bool[] copyOfRange(bool[] @arg0,int @arg1,int @arg2) {
            return (bool[])new JBooleanArray(copyOfRange_mid37.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static double[] copyOfRange(double[] @arg0,int @arg1,int @arg2) {
            return (double[])new JDoubleArray(copyOfRange_mid38.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static long[] copyOfRange(long[] @arg0,int @arg1,int @arg2) {
            return (long[])new JLongArray(copyOfRange_mid39.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static float[] copyOfRange(float[] @arg0,int @arg1,int @arg2) {
            return (float[])new JFloatArray(copyOfRange_mid40.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static char[] copyOfRange(char[] @arg0,int @arg1,int @arg2) {
            return (char[])new JCharArray(copyOfRange_mid41.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static global::java.lang.Object[] copyOfRange(global::java.lang.Object[] @arg0,int @arg1,int @arg2) {
            return (global::java.lang.Object[])new JObjectArray(copyOfRange_mid42.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static global::java.lang.Object[] copyOfRange(global::java.lang.Object[] @arg0,int @arg1,int @arg2,global::java.lang.Class @arg3) {
            return (global::java.lang.Object[])new JObjectArray(copyOfRange_mid43.CallObject(null, @arg0, @arg1, @arg2, @arg3)).Elements;
        }

        public static byte[] copyOfRange(byte[] @arg0,int @arg1,int @arg2) {
            return (byte[])new JByteArray(copyOfRange_mid44.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static short[] copyOfRange(short[] @arg0,int @arg1,int @arg2) {
            return (short[])new JShortArray(copyOfRange_mid45.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        public static int[] copyOfRange(int[] @arg0,int @arg1,int @arg2) {
            return (int[])new JIntArray(copyOfRange_mid46.CallObject(null, @arg0, @arg1, @arg2)).Elements;
        }

        /// <summary>
        /// Cast to object so the whole array is the one varargs argument. Java returns a fixed-size
        /// list over its array: set works, but add or remove throws UnsupportedOperationException.
        /// </summary>
        public static List asList(global::java.lang.Object[] @arg0) {
            return new ListJNIImpl(asList_mid47.CallObject(null, (object)@arg0));
        }

        /// <summary>
        /// Writes the value into fromIndex up to but not including toIndex: fill(a, 1, 3, v)
        /// changes a[1] and a[2] only. fromIndex greater than toIndex throws
        /// IllegalArgumentException, and indices outside the array throw
        /// ArrayIndexOutOfBoundsException in Java.
        /// </summary>
        public static void fill(short[] @arg0,int @arg1,int @arg2,short @arg3) {
            fill_mid48.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(int[] @arg0,int @arg1) {
            fill_mid49.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(int[] @arg0,int @arg1,int @arg2,int @arg3) {
            fill_mid50.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(short[] @arg0,short @arg1) {
            fill_mid51.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(double[] @arg0,double @arg1) {
            fill_mid52.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(double[] @arg0,int @arg1,int @arg2,double @arg3) {
            fill_mid53.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(float[] @arg0,float @arg1) {
            fill_mid54.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(float[] @arg0,int @arg1,int @arg2,float @arg3) {
            fill_mid55.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        /// <summary>
        /// Every slot receives the same reference, not a copy; Java throws ArrayStoreException if
        /// the value's type cannot be stored in the array's runtime element type.
        /// </summary>
        public static void fill(global::java.lang.Object[] @arg0,global::java.lang.Object @arg1) {
            fill_mid56.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(global::java.lang.Object[] @arg0,int @arg1,int @arg2,global::java.lang.Object @arg3) {
            fill_mid57.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(char[] @arg0,char @arg1) {
            fill_mid58.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(char[] @arg0,int @arg1,int @arg2,char @arg3) {
            fill_mid59.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(byte[] @arg0,byte @arg1) {
            fill_mid60.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(byte[] @arg0,int @arg1,int @arg2,byte @arg3) {
            fill_mid61.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(bool[] @arg0,bool @arg1) {
            fill_mid62.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(bool[] @arg0,int @arg1,int @arg2,bool @arg3) {
            fill_mid63.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void fill(long[] @arg0,long @arg1) {
            fill_mid64.CallVoid(null, @arg0, @arg1);
        }

        public static void fill(long[] @arg0,int @arg1,int @arg2,long @arg3) {
            fill_mid65.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        /// <summary>
        /// The array must already be sorted ascending, or the result is undefined. A hit returns
        /// its index; a miss returns -(insertion point) - 1, so searching {'a','c','e'} for 'd'
        /// gives insertion point 2 and returns -3. With duplicates, any matching index may come
        /// back.
        /// </summary>
        public static int binarySearch(char[] @arg0,char @arg1) {
            return binarySearch_mid66.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(char[] @arg0,int @arg1,int @arg2,char @arg3) {
            return binarySearch_mid67.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static int binarySearch(long[] @arg0,long @arg1) {
            return binarySearch_mid68.CallInt(null, @arg0, @arg1);
        }

        /// <summary>
        /// Java bytes are signed; if the values reach Java bit for bit, 200 arrives as -56 and
        /// orders before 1, so a C# array sorted as unsigned bytes is not sorted for this search.
        /// </summary>
        public static int binarySearch(byte[] @arg0,byte @arg1) {
            return binarySearch_mid69.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(byte[] @arg0,int @arg1,int @arg2,byte @arg3) {
            return binarySearch_mid70.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static int binarySearch(double[] @arg0,double @arg1) {
            return binarySearch_mid71.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(int[] @arg0,int @arg1) {
            return binarySearch_mid72.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(int[] @arg0,int @arg1,int @arg2,int @arg3) {
            return binarySearch_mid73.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static int binarySearch(long[] @arg0,int @arg1,int @arg2,long @arg3) {
            return binarySearch_mid74.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static int binarySearch(short[] @arg0,short @arg1) {
            return binarySearch_mid75.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(short[] @arg0,int @arg1,int @arg2,short @arg3) {
            return binarySearch_mid76.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static int binarySearch(float[] @arg0,int @arg1,int @arg2,float @arg3) {
            return binarySearch_mid77.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        /// <summary>
        /// Elements and key must be mutually Comparable in Java, or ClassCastException is thrown;
        /// the same sorted-order precondition and negative miss encoding apply.
        /// </summary>
        public static int binarySearch(global::java.lang.Object[] @arg0,global::java.lang.Object @arg1) {
            return binarySearch_mid78.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(global::java.lang.Object[] @arg0,int @arg1,int @arg2,global::java.lang.Object @arg3) {
            return binarySearch_mid79.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        /// <summary>
        /// The array must be sorted by this same Comparator; passing a null Comparator makes Java
        /// fall back to the elements' natural ordering.
        /// </summary>
        public static int binarySearch(global::java.lang.Object[] @arg0,global::java.lang.Object @arg1,Comparator @arg2) {
            return binarySearch_mid80.CallInt(null, @arg0, @arg1, @arg2);
        }

        public static int binarySearch(global::java.lang.Object[] @arg0,int @arg1,int @arg2,global::java.lang.Object @arg3,Comparator @arg4) {
            return binarySearch_mid81.CallInt(null, @arg0, @arg1, @arg2, @arg3, @arg4);
        }

        public static int binarySearch(float[] @arg0,float @arg1) {
            return binarySearch_mid82.CallInt(null, @arg0, @arg1);
        }

        public static int binarySearch(double[] @arg0,int @arg1,int @arg2,double @arg3) {
            return binarySearch_mid83.CallInt(null, @arg0, @arg1, @arg2, @arg3);
        }

        /// <summary>
        /// Java orders -0.0 before 0.0 and puts every NaN at the end, so the result can differ from
        /// a sort that uses plain &lt; comparisons.
        /// </summary>
        public static void sort(double[] @arg0) {
            sort_mid84.CallVoid(null, @arg0);
        }

        public static void sort(float[] @arg0) {
            sort_mid85.CallVoid(null, @arg0);
        }

        /// <summary>
        /// Java's object sorts are stable: elements the Comparator treats as equal keep their
        /// relative order. A null Comparator means natural ordering.
        /// </summary>
        public static void sort(global::java.lang.Object[] @arg0,Comparator @arg1) {
            sort_mid86.CallVoid(null, @arg0, @arg1);
        }

        public static void sort(float[] @arg0,int @arg1,int @arg2) {
            sort_mid87.CallVoid(null, @arg0, @arg1, @arg2);
        }

        /// <summary>
        /// Cast to object for the single-argument reason; elements must implement Comparable in
        /// Java, or ClassCastException is thrown.
        /// </summary>
        public static void sort(global::java.lang.Object[] @arg0) {
            sort_mid88.CallVoid(null, (object)@arg0);
        }

        public static void sort(double[] @arg0,int @arg1,int @arg2) {
            sort_mid89.CallVoid(null, @arg0, @arg1, @arg2);
        }

        /// <summary>
        /// Sorts fromIndex inclusive to toIndex exclusive and leaves the rest untouched; fromIndex
        /// greater than toIndex throws IllegalArgumentException in Java.
        /// </summary>
        public static void sort(global::java.lang.Object[] @arg0,int @arg1,int @arg2) {
            sort_mid90.CallVoid(null, @arg0, @arg1, @arg2);
        }

        public static void sort(short[] @arg0,int @arg1,int @arg2) {
            sort_mid91.CallVoid(null, @arg0, @arg1, @arg2);
        }

        public static void sort(short[] @arg0) {
            sort_mid92.CallVoid(null, @arg0);
        }

        public static void sort(long[] @arg0,int @arg1,int @arg2) {
            sort_mid93.CallVoid(null, @arg0, @arg1, @arg2);
        }

        public static void sort(long[] @arg0) {
            sort_mid94.CallVoid(null, @arg0);
        }

        public static void sort(byte[] @arg0,int @arg1,int @arg2) {
            sort_mid95.CallVoid(null, @arg0, @arg1, @arg2);
        }

        public static void sort(byte[] @arg0) {
            sort_mid96.CallVoid(null, @arg0);
        }

        public static void sort(char[] @arg0,int @arg1,int @arg2) {
            sort_mid97.CallVoid(null, @arg0, @arg1, @arg2);
        }

        public static void sort(char[] @arg0) {
            sort_mid98.CallVoid(null, @arg0);
        }

        /// <summary>
        /// Combines the range rules with a Comparator; stability and the null-Comparator fallback
        /// match the whole-array overload.
        /// </summary>
        public static void sort(global::java.lang.Object[] @arg0,int @arg1,int @arg2,Comparator @arg3) {
            sort_mid99.CallVoid(null, @arg0, @arg1, @arg2, @arg3);
        }

        public static void sort(int[] @arg0) {
            sort_mid100.CallVoid(null, @arg0);
        }

        public static void sort(int[] @arg0,int @arg1,int @arg2) {
            sort_mid101.CallVoid(null, @arg0, @arg1, @arg2);
        }

        /// <summary>
        /// Unlike equals, elements that are arrays are compared by content at every nesting level,
        /// so {{1}} and a separate {{1}} match here even though equals would compare the inner
        /// arrays by identity.
        /// </summary>
        public static bool deepEquals(global::java.lang.Object[] @arg0,global::java.lang.Object[] @arg1) {
            return deepEquals_mid102.CallBoolean(null, @arg0, @arg1);
        }

        /// <summary>
        /// Cast to object for the single-argument reason; nested arrays contribute their content
        /// hash rather than an identity hash.
        /// </summary>
        public static int deepHashCode(global::java.lang.Object[] @arg0) {
            return deepHashCode_mid103.CallInt(null, (object)@arg0);
        }

        /// <summary>
        /// Cast to object likewise; nested arrays print by content, such as "[[1, 2], [3]]", and an
        /// array that contains itself prints that element as "[...]".
        /// </summary>
        public static global::java.lang.String deepToString(global::java.lang.Object[] @arg0) {
            return new global::java.lang.String(deepToString_mid104.CallObject(null, (object)@arg0));
        }    }
}
