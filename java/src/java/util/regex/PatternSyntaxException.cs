/*
 * Binds java/util/regex/PatternSyntaxException as a subclass of the IllegalArgumentException
 * wrapper. The static constructor resolves the three-argument constructor and four getters. Those
 * getters run on the wrapped reference and return an int or a wrapped String.
 */
using Caffeine.Jni;
using java.lang;

namespace java.util.regex {
    public class PatternSyntaxException : IllegalArgumentException {
        static readonly JClass clazz;

        static readonly JConstructor ctor0;
        static readonly JMethod getIndex_mid0;
        static readonly JMethod getDescription_mid1;
        static readonly JMethod getPattern_mid2;
        static readonly JMethod getMessage_mid3;

        static PatternSyntaxException () {
            clazz = JClass.ForName ("java/util/regex/PatternSyntaxException");

            ctor0 = clazz.GetConstructor ("(Ljava/lang/String;Ljava/lang/String;I)V");
            getIndex_mid0 = clazz.GetMethod  ("getIndex", "()I");
            getDescription_mid1 = clazz.GetMethod  ("getDescription", "()Ljava/lang/String;");
            getPattern_mid2 = clazz.GetMethod  ("getPattern", "()Ljava/lang/String;");
            getMessage_mid3 = clazz.GetMethod  ("getMessage", "()Ljava/lang/String;");
        }
        
		/// <summary>
		/// The arguments follow the Java signature (String, String, int) in order. They reach JNI
		/// through IllegalArgumentException's protected constructor.
		/// </summary>
		public PatternSyntaxException (String arg0, String arg1, int arg2) : base (ctor0, arg0, arg1, arg2)
        {}

        protected PatternSyntaxException (JConstructor ctr, params object[] args) : base (ctr, args)
        { }

#region Constructors

		public PatternSyntaxException (JObject other) : base (other)
		{}		
		
		public static new JClass JClass {
			get { return clazz; }
		}
#endregion

#region Methods
		public virtual int getIndex()
		{
			return getIndex_mid0.CallInt(this);
		}

		public virtual java.lang.String getDescription()
		{
			return new java.lang.String (getDescription_mid1.CallObject(this));
		}

		public virtual java.lang.String getPattern()
		{
			return new java.lang.String (getPattern_mid2.CallObject(this));
		}

		/// <summary>
		/// Overrides the base getMessage, so calls made through a base-typed reference reach this
		/// class's Java getMessage.
		/// </summary>
		public override java.lang.String getMessage()
		{
			return new java.lang.String (getMessage_mid3.CallObject(this));
		}
#endregion
	}
}
