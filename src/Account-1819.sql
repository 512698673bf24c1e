create table busi_year (period text, status text);
create table stock (quantity double, open_bal double);
create table Issue_Item (id integer primary key);
create table Issue_Master (id integer primary key);
create table Purchase_Item (id integer primary key);
create table Purchase_Master (id integer primary key);
