/*
 * Exposes fixed catalog-name strings as static object properties. LoginDL prepends dordezo to
 * stored-procedure names, forming three-part names such as dordezo..Procedure that use that
 * database's default schema.
 */
namespace DataAccessLayer
{
    public class Catalog
    {
        public static object Engineering
        {
            get
            {
                return "PeltabexEngineering";
            }
        }
        public static object Contracting
        {
            get
            {
                return "PeltabexContracting";
            }
        }
        public static object TELDAREXAdmin
        {
            get
            {
                return "TELDAREXAdmin";
            }
        }
        public static object dordezo
        {
            get
            {
                return "dordezo";
            }
        }
    }
}
