/*
 * Test returns true on every call without opening a connection or reading any state.
 */
using System.Data.SqlClient;
namespace BusinessLogic
{
    public class TestConnection
    {
        public TestConnection ()
		{	
		}
        public bool Test()
        {

            return true;
        }


	}
}
