/*
 * Exposes the Java class java.util.SimpleTimeZone to C# through JNI. The static constructor
 * resolves the class, its four constructors and twenty-one methods once, by name and JNI type
 * descriptor, and stores the handles in static fields that all instances share. Each public
 * constructor picks one of those constructor handles and hands it, with its arguments, to the
 * TimeZone base. Each method forwards its arguments to the matching handle with this as the target
 * and turns the result into a C# value or wrapper. The class adds no instance fields of its own.
 */
using System;
using Caffeine.Jni;

namespace java.util
{
    public class SimpleTimeZone : TimeZone
    {
        private static readonly JClass clazz;


    /// <summary>
    /// These are static readonly rather than const, so they are not compile-time constants and
    /// can't be used as case labels. Their values are written in here, not read from the JVM, so
    /// they must match the Java fields by hand.
    /// </summary>
    public static readonly int WALL_TIME = (int) 0L;

            
        public static readonly int STANDARD_TIME = (int) 1L;

            
        public static readonly int UTC_TIME = (int) 2L;

        
        /// <summary>
        /// Constructor handles are numbered in the order the static constructor resolves them:
        /// ctor0 takes the most arguments and ctor3 the fewest.
        /// </summary>
        private static readonly JConstructor ctor0;
        
        private static readonly JConstructor ctor1;
        
        private static readonly JConstructor ctor2;
        
        private static readonly JConstructor ctor3;
        
        /// <summary>
        /// The name prefix is the Java method and the suffix is only a running index, so overloads
        /// differ by suffix and descriptor alone.
        /// </summary>
        private static readonly JMethod setDSTSavings_mid0;
        private static readonly JMethod setEndRule_mid1;
        private static readonly JMethod setEndRule_mid2;
        private static readonly JMethod setEndRule_mid3;
        private static readonly JMethod setStartRule_mid4;
        private static readonly JMethod setStartRule_mid5;
        private static readonly JMethod setStartRule_mid6;
        private static readonly JMethod setStartYear_mid7;
        private static readonly JMethod equals_mid8;
        private static readonly JMethod toString_mid9;
        private static readonly JMethod hashCode_mid10;
        private static readonly JMethod clone_mid11;
        private static readonly JMethod getOffset_mid12;
        private static readonly JMethod getOffset_mid13;
        private static readonly JMethod getRawOffset_mid14;
        private static readonly JMethod hasSameRules_mid15;
        private static readonly JMethod getDSTSavings_mid16;
        private static readonly JMethod inDaylightTime_mid17;
        private static readonly JMethod observesDaylightTime_mid18;
        private static readonly JMethod setRawOffset_mid19;
        private static readonly JMethod useDaylightTime_mid20;


            
            /// <summary>
            /// Runs once, before the first use of the type. If any lookup here throws, the type
            /// initializer fails and every later use of SimpleTimeZone throws
            /// TypeInitializationException.
            /// </summary>
            static SimpleTimeZone()
            {
                // The class name uses the JNI internal form, with slashes in place of dots.
                clazz = JClass.ForName("java/util/SimpleTimeZone");




                
            // This descriptor reads as an int, a String, then eleven more ints, returning void. It
            // must line up with arg0 through arg12 of the first public constructor.
            ctor0 = clazz.GetConstructor("(ILjava/lang/String;IIIIIIIIIII)V");

                
            // Same leading int and String, then nine ints, matching arg2 through arg10 of the
            // second constructor.
            ctor1 = clazz.GetConstructor("(ILjava/lang/String;IIIIIIIII)V");

                
            // Here eight ints follow the String, matching arg2 through arg9.
            ctor2 = clazz.GetConstructor("(ILjava/lang/String;IIIIIIII)V");

                
            // Only the int and the String, for the two-argument constructor.
            ctor3 = clazz.GetConstructor("(ILjava/lang/String;)V");

                
            setDSTSavings_mid0 = clazz.GetMethod("setDSTSavings", "(I)V");
            // The trailing Z is the JNI code for a Java boolean, which pairs with the bool
            // parameter of the five-argument C# overload.
            setEndRule_mid1 = clazz.GetMethod("setEndRule", "(IIIIZ)V");
            setEndRule_mid2 = clazz.GetMethod("setEndRule", "(IIII)V");
            setEndRule_mid3 = clazz.GetMethod("setEndRule", "(III)V");
            setStartRule_mid4 = clazz.GetMethod("setStartRule", "(IIIIZ)V");
            // The three-int setStartRule is mid5 and the four-int one is mid6, the reverse of the
            // setEndRule order. Check the descriptor, not the suffix, when editing an overload.
            setStartRule_mid5 = clazz.GetMethod("setStartRule", "(III)V");
            setStartRule_mid6 = clazz.GetMethod("setStartRule", "(IIII)V");
            setStartYear_mid7 = clazz.GetMethod("setStartYear", "(I)V");
            equals_mid8 = clazz.GetMethod("equals", "(Ljava/lang/Object;)Z");
            toString_mid9 = clazz.GetMethod("toString", "()Ljava/lang/String;");
            hashCode_mid10 = clazz.GetMethod("hashCode", "()I");
            clone_mid11 = clazz.GetMethod("clone", "()Ljava/lang/Object;");
            getOffset_mid12 = clazz.GetMethod("getOffset", "(IIIIII)I");
            // J is the JNI code for long, so the two getOffset handles differ only by descriptor.
            getOffset_mid13 = clazz.GetMethod("getOffset", "(J)I");
            getRawOffset_mid14 = clazz.GetMethod("getRawOffset", "()I");
            hasSameRules_mid15 = clazz.GetMethod("hasSameRules", "(Ljava/util/TimeZone;)Z");
            getDSTSavings_mid16 = clazz.GetMethod("getDSTSavings", "()I");
            inDaylightTime_mid17 = clazz.GetMethod("inDaylightTime", "(Ljava/util/Date;)Z");
            observesDaylightTime_mid18 = clazz.GetMethod("observesDaylightTime", "()Z");
            setRawOffset_mid19 = clazz.GetMethod("setRawOffset", "(I)V");
            useDaylightTime_mid20 = clazz.GetMethod("useDaylightTime", "()Z");
            }


        
            /// <summary>
            /// Hands ctor0 and all thirteen arguments to the base constructor in declared order.
            /// That order must match the descriptor resolved for ctor0, or the Java constructor
            /// receives misplaced values.
            /// </summary>
            public SimpleTimeZone(int arg0, java.lang.String arg1, int arg2, int arg3, int arg4, int arg5, int arg6, int arg7, int arg8, int arg9, int arg10, int arg11, int arg12)
                : base(ctor0, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9, arg10, arg11, arg12) {


            }

            
            public SimpleTimeZone(int arg0, java.lang.String arg1, int arg2, int arg3, int arg4, int arg5, int arg6, int arg7, int arg8, int arg9, int arg10)
                : base(ctor1, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9, arg10) {


            }

            
            public SimpleTimeZone(int arg0, java.lang.String arg1, int arg2, int arg3, int arg4, int arg5, int arg6, int arg7, int arg8, int arg9)
                : base(ctor2, arg0, arg1, arg2, arg3, arg4, arg5, arg6, arg7, arg8, arg9) {


            }

            
            public SimpleTimeZone(int arg0, java.lang.String arg1)
                : base(ctor3, arg0, arg1) {


            }

        

        /// <summary>
        /// Lets a subclass pass its own constructor handle and arguments. The public constructors
        /// above go through the same base call with ctor0 to ctor3.
        /// </summary>
        protected SimpleTimeZone(JConstructor ctr, params object[] args) : base(ctr, args) { }
        /// <summary>
        /// Wraps a Java object reference that already exists instead of constructing a new Java
        /// object.
        /// </summary>
        public SimpleTimeZone(JObject other) : base(other) { }

        /// <summary>
        /// Returns the class handle that every constructor and method handle in this class was
        /// resolved from.
        /// </summary>
        public static JClass JClass
        {
            get { return clazz; }
        }




    
            public virtual void setDSTSavings(int arg0) {

               // Forwards to Java with this as the receiver. No checking of the argument is done
               // on the C# side.
               setDSTSavings_mid0.CallVoid(this, arg0);



            }
    
            /// <summary>
            /// The five values go to Java unchanged and in the same order, with the bool sent as
            /// the Z parameter.
            /// </summary>
            public virtual void setEndRule(int arg0, int arg1, int arg2, int arg3, bool arg4) {

               setEndRule_mid1.CallVoid(this, arg0, arg1, arg2, arg3, arg4);



            }
    
            public virtual void setEndRule(int arg0, int arg1, int arg2, int arg3) {

               setEndRule_mid2.CallVoid(this, arg0, arg1, arg2, arg3);



            }
    
            public virtual void setEndRule(int arg0, int arg1, int arg2) {

               setEndRule_mid3.CallVoid(this, arg0, arg1, arg2);
    
    

            }
    
            public virtual void setStartRule(int arg0, int arg1, int arg2, int arg3, bool arg4) {

               setStartRule_mid4.CallVoid(this, arg0, arg1, arg2, arg3, arg4);



            }
    
            public virtual void setStartRule(int arg0, int arg1, int arg2) {

               setStartRule_mid5.CallVoid(this, arg0, arg1, arg2);

    

            }
    
            public virtual void setStartRule(int arg0, int arg1, int arg2, int arg3) {

               setStartRule_mid6.CallVoid(this, arg0, arg1, arg2, arg3);



            }
    
            public virtual void setStartYear(int arg0) {

               setStartYear_mid7.CallVoid(this, arg0);



            }
        
            public override bool equals(java.lang.Object arg0) {
                
                
                return
                    equals_mid8.CallBoolean(this, (object)arg0);




            }
        
            public override java.lang.String toString() {
                
                
                // The Java call returns a raw reference, and each call wraps it in a new
                // java.lang.String.
                JObject __jobj = toString_mid9.CallObject(this);




                return new java.lang.String(__jobj);
            }
        
            public override int hashCode() {
                
                
                return
                    hashCode_mid10.CallInt(this);




            }
        
            public override java.lang.Object clone() {
                
                
                // The copy is wrapped as java.lang.Object, not SimpleTimeZone, so only that
                // wrapper's members are reachable on it until it is wrapped again.
                JObject __jobj = clone_mid11.CallObject(this);




                return new java.lang.Object(__jobj);
            }
        
            /// <summary>
            /// The six ints pass through to Java in the order given, with no conversion here.
            /// </summary>
            public override int getOffset(int arg0, int arg1, int arg2, int arg3, int arg4, int arg5) {
                
                
                return
                    getOffset_mid12.CallInt(this, arg0, arg1, arg2, arg3, arg4, arg5);




            }
        
            public override int getOffset(long arg0) {
                
                
                // The long argument matches the J descriptor.
                return
                    getOffset_mid13.CallInt(this, arg0);




            }
        
            public override int getRawOffset()
            {
                
                
                return
                    getRawOffset_mid14.CallInt(this);




            }
        
            /// <summary>
            /// The TimeZone wrapper is passed as it is, so any TimeZone subclass is accepted as the
            /// argument.
            /// </summary>
            public override bool hasSameRules(TimeZone arg0) {
                
                
                return
                    hasSameRules_mid15.CallBoolean(this, (TimeZone)arg0);




            }
        
            public override int getDSTSavings()
            {
                
                
                return
                    getDSTSavings_mid16.CallInt(this);




            }
        
            public override bool inDaylightTime(Date arg0) {
                
                
                return
                    inDaylightTime_mid17.CallBoolean(this, (Date)arg0);




            }
        
            public override bool observesDaylightTime()
            {
                
                
                return
                    observesDaylightTime_mid18.CallBoolean(this);




            }
        
            /// <summary>
            /// Overrides the TimeZone version so that the call goes through the SimpleTimeZone
            /// method handle.
            /// </summary>
            public override void setRawOffset(int arg0) {

               setRawOffset_mid19.CallVoid(this, arg0);



            }
        
            public override bool useDaylightTime()
            {
                
                
                return
                    useDaylightTime_mid20.CallBoolean(this);




            }
    }
}
