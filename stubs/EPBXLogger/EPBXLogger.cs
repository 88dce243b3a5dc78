// Stand-in for the telephone exchange's call logger (EPBX), a program outside the suite that writes each
// call made from an extension into the hotel's database (table epbx), where EPBX Calls lists it and its
// voucher puts it on a guest. This one writes one call, as the logger would, and ends:
//   mono EPBXLogger.exe SERVER DATABASE EXTENSION DIALLED-NUMBER AMOUNT
//   e.g. mono stubs/EPBXLogger/bin/Release/net48/EPBXLogger.exe 127.0.0.1,1433 jallelin 101 9876543210 40
// It talks to the server with System.Data.SqlClient, as the suite does (the SQL Server stand-in takes any user).
using System;
using System.Data.SqlClient;
using System.Globalization;

namespace EPBXLogger
{
    public static class Program
    {
        public static int Main(string[] args)
        {
            if (args.Length != 5)
            {
                Console.Error.WriteLine("usage: EPBXLogger SERVER DATABASE EXTENSION DIALLED-NUMBER AMOUNT");
                return 2;
            }
            using (var cn = new SqlConnection("Server=" + args[0] + ";Database=" + args[1] + ";User ID=sa;Password=;Trusted_Connection=False;"))
            {
                cn.Open();
                var cmd = new SqlCommand("insert into epbx (e_extn,phone_num,amount) values (@extn,@num,@amount) select convert(int,@@IDENTITY)", cn);
                cmd.Parameters.AddWithValue("@extn", args[2]);
                cmd.Parameters.AddWithValue("@num", args[3]);
                cmd.Parameters.AddWithValue("@amount", decimal.Parse(args[4], CultureInfo.InvariantCulture));
                Console.WriteLine("call " + cmd.ExecuteScalar() + " logged");
            }
            return 0;
        }
    }
}
