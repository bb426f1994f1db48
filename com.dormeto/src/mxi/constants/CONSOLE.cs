/*
 * Mirrors a Java class that holds integer constants and one nested enum. The constants are
 * assigned from literals in this static constructor rather than read from the Java class, so the
 * two sides agree only while these numbers match. The nested ScaleActiveStatusEnum proxy reaches
 * its Java enum through static JNI methods called with a null receiver, and through getCode on an
 * instance. Each returned Java reference is wrapped in a new proxy.
 */
using System;
using Caffeine.Jni;

namespace com.dormeto.mxi.constants
{
	public class CONSOLE : java.lang.Object
	{
		/// <summary>
		/// ctor0, further down, is resolved against this handle, and field initializers run in
		/// declaration order, so this one must stay first.
		/// </summary>
		private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/constants/CONSOLE");
		/// <summary>
		/// These are static readonly rather than const, so callers read them at run time after the
		/// static constructor has set them.
		/// </summary>
		public static readonly int SCALE_PROCESSING_INACTIVE;
		public static readonly int SCALE_PROCESSING_ACTIVE;
		public static readonly int CLEAR_REQUEST_INTERVAL_IN_MIN;
		public static readonly int MAX_DISPLAY_NAME_LENGTH;
		public static readonly int MIN_DISPLAY_NAME_LENGTH;
		public static readonly int DUMMY_ID_FOR_COMMENT_WINDOW;
		public static readonly int NO_ACTION_NEEDED;
		public static readonly int RELOAD_NEEDED;
		public static readonly int RESTART_NEEDED;
		public static readonly int LOGIN_SCHEME_UNKNOWN;
		public static readonly int LOGIN_SCHEME_INTERNAL;
		public static readonly int LOGIN_SCHEME_TORTENOR_SSO;
		public static readonly int LOGIN_SCHEME_LDAP;
		public static readonly int NORMAL_PRODUCT_RANGE;
		public static readonly int SERVICE_PRODUCT_RANGE;
		public static readonly int NOT_REGULAR_SCHEDULED_EVENT;
		public static readonly int REGULAR_SCHEDULED_EVENT;
		public static readonly int INTERNAL_REGULAR_EVENT;
		public static readonly int INTERNAL_NOT_REGULAR_EVENT;
		public static readonly int ACTION_TYPE_CONN_CHECK;
		public static readonly int ACTION_TYPE_INCREMENTAL;
		public static readonly int ACTION_TYPE_RE_SYNC_SCALES;
		public static readonly int ACTION_TYPE_CLEAR_AND_RELOAD;
		public static readonly int ACTION_TYPE_RELOAD;
		public static readonly int ACTION_TYPE_UPGRADE;
		public static readonly int ACTION_TYPE_UNKNOWN;
		public static readonly int INTERVAL_ONCE;
		public static readonly int INTERVAL_60_MIN;
		public static readonly int CONNECTIVITY_REPORT_TYPE;
		private static readonly JConstructor ctor0 = clazz.GetConstructor("()V"); // public CONSOLE()

		static CONSOLE()
		{
			SCALE_PROCESSING_INACTIVE = 0;
			SCALE_PROCESSING_ACTIVE = 1;
			CLEAR_REQUEST_INTERVAL_IN_MIN = 2;
			MAX_DISPLAY_NAME_LENGTH = 60;
			MIN_DISPLAY_NAME_LENGTH = 1;
			DUMMY_ID_FOR_COMMENT_WINDOW = -1;
			// Groups reuse the same numbers: 0 is also SCALE_PROCESSING_INACTIVE,
			// LOGIN_SCHEME_INTERNAL and INTERVAL_ONCE, so a value means something only together
			// with the group it came from.
			NO_ACTION_NEEDED = 0;
			RELOAD_NEEDED = 1;
			RESTART_NEEDED = 2;
			LOGIN_SCHEME_UNKNOWN = -1;
			LOGIN_SCHEME_INTERNAL = 0;
			LOGIN_SCHEME_TORTENOR_SSO = 1;
			LOGIN_SCHEME_LDAP = 2;
			NORMAL_PRODUCT_RANGE = 0;
			SERVICE_PRODUCT_RANGE = 1;
			NOT_REGULAR_SCHEDULED_EVENT = 0;
			REGULAR_SCHEDULED_EVENT = 1;
			INTERNAL_REGULAR_EVENT = 2;
			INTERNAL_NOT_REGULAR_EVENT = 3;
			// The action types run from 1 to 6, with -1 for unknown, and none of them uses 0.
			ACTION_TYPE_CONN_CHECK = 1;
			ACTION_TYPE_INCREMENTAL = 2;
			ACTION_TYPE_RE_SYNC_SCALES = 3;
			ACTION_TYPE_CLEAR_AND_RELOAD = 4;
			ACTION_TYPE_RELOAD = 5;
			ACTION_TYPE_UPGRADE = 6;
			ACTION_TYPE_UNKNOWN = -1;
			INTERVAL_ONCE = 0;
			INTERVAL_60_MIN = 60;
			CONNECTIVITY_REPORT_TYPE = 1;
		}

		public CONSOLE() : base(ctor0, new object[]{})
		{
		}

		protected CONSOLE(JConstructor ctr, params object[] args) : base(ctr, args)
		{
		}

		public CONSOLE(JObject other) : base(other)
		{
		}

		public static global::Caffeine.Jni.JClass JClass
		{
			get
			{
				return clazz;
			}
		}

		/// <summary>
		/// The Java name uses $ because the enum is nested inside CONSOLE on the Java side.
		/// </summary>
		public sealed class ScaleActiveStatusEnum : java.lang.Enum
		{
			private static readonly JClass clazz = JClass.ForName("com/dormeto/mxi/constants/CONSOLE$ScaleActiveStatusEnum");
			private static readonly JMethod values_mid0 = clazz.GetStaticMethod("values", "()[Lcom/dormeto/mxi/constants/CONSOLE$ScaleActiveStatusEnum;");
			private static readonly JMethod valueOf_mid1 = clazz.GetStaticMethod("valueOf", "(Ljava/lang/String;)Lcom/dormeto/mxi/constants/CONSOLE$ScaleActiveStatusEnum;");
			private static readonly JMethod getEnumByCode_mid2 = clazz.GetStaticMethod("getEnumByCode", "(I)Lcom/dormeto/mxi/constants/CONSOLE$ScaleActiveStatusEnum;");
			private static readonly JMethod getCode_mid3 = clazz.GetMethod("getCode", "()I");

			/// <summary>
			/// No public constructor takes values, so instances come from values, valueOf or
			/// getEnumByCode, or from wrapping an existing reference.
			/// </summary>
			protected ScaleActiveStatusEnum(JConstructor ctr, params object[] args) : base(ctr, args)
			{
			}

			public ScaleActiveStatusEnum(JObject other) : base(other)
			{
			}

			public static global::Caffeine.Jni.JClass JClass
			{
				get
				{
					return clazz;
				}
			}

			public static global::com.dormeto.mxi.constants.CONSOLE.ScaleActiveStatusEnum[] values()
			{
				// A null receiver is passed because values is static in Java, and the returned
				// Java array is turned into a managed array of proxies.
				var objArr = new JObjectArray(values_mid0.CallObject(null));
				return (global::com.dormeto.mxi.constants.CONSOLE.ScaleActiveStatusEnum[])objArr.Elements;
			}
			public static global::com.dormeto.mxi.constants.CONSOLE.ScaleActiveStatusEnum valueOf(global::java.lang.String arg0)
			{
				// A Java enum's generated valueOf throws IllegalArgumentException for a name that
				// matches no constant.
				return new global::com.dormeto.mxi.constants.CONSOLE.ScaleActiveStatusEnum(valueOf_mid1.CallObject(null, arg0));
			}
			public static global::com.dormeto.mxi.constants.CONSOLE.ScaleActiveStatusEnum getEnumByCode(int arg0)
			{
				return new global::com.dormeto.mxi.constants.CONSOLE.ScaleActiveStatusEnum(getEnumByCode_mid2.CallObject(null, arg0));
			}
			public int getCode()
			{
				return getCode_mid3.CallInt(this);
			}
		}
	}
}
