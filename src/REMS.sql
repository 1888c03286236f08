-- The REMS database (REMS.sdf): the tables and columns that the program reads and writes.
CREATE TABLE login(userid nvarchar(10) PRIMARY KEY, username nvarchar(50), password nvarchar(50), utype nvarchar(10), [delete] nvarchar(3));
CREATE TABLE login_det([user] nvarchar(50), utype nvarchar(10), ldate datetime);
CREATE TABLE company(comid nvarchar(10) PRIMARY KEY, cname nvarchar(100), Licence_no nvarchar(50), phone_no nvarchar(20), fax nvarchar(20), email nvarchar(100), website nvarchar(100), address nvarchar(255), clogo image);
CREATE TABLE email(eid nvarchar(10) PRIMARY KEY, ename nvarchar(50), [delete] nvarchar(3));
CREATE TABLE customer(cid nvarchar(10) PRIMARY KEY, cname nvarchar(100), ctype nvarchar(20), linked nvarchar(3), [delete] nvarchar(3));
CREATE TABLE property(pid nvarchar(10) PRIMARY KEY, address nvarchar(255), status nvarchar(20), [delete] nvarchar(3));
CREATE TABLE sale(sid nvarchar(10) PRIMARY KEY, cid nvarchar(10), pid nvarchar(10), sale_date nvarchar(20), [delete] nvarchar(3));
CREATE TABLE rent_detail(rent_id nvarchar(10) PRIMARY KEY, pid nvarchar(10), cid nvarchar(10), start_date datetime, end_date datetime, deposit money, rent money, [delete] nvarchar(3));
CREATE TABLE rent_payment(rpid nvarchar(10) PRIMARY KEY, rent_id nvarchar(10), month_pay nvarchar(20), date_pay datetime, amount_paid money, Balance money, [delete] nvarchar(3));
