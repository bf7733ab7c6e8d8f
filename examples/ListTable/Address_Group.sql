-- Table and sample rows for the ListTable example.
-- psql -h 127.0.0.1 -p 54329 -U renvorix renvorix -f examples/ListTable/Address_Group.sql
create table address_group (
    id integer primary key,
    name varchar(50),
    parentid integer,
    sortid integer,
    keyname varchar(50),
    path varchar(200)
);
insert into address_group (id, name, parentid, sortid, keyname, path) values
    (1, 'Customers', 0, 1, 'customers', '/1/'),
    (2, 'Suppliers', 0, 2, 'suppliers', '/2/'),
    (3, 'Staff', 0, 3, 'staff', '/3/');
