-- The laundry module's tables for the Uniform Issue screen (PostgreSQL). Loading this file creates them anew, empty.
DROP TABLE IF EXISTS issue_history, request_line, uniform_request, item, employee, department;

CREATE TABLE department (
    dept_code varchar(10) PRIMARY KEY,
    dept_name varchar(100) NOT NULL
);

-- Every employee, HR officers and heads of department among them.
CREATE TABLE employee (
    emp_code varchar(10) PRIMARY KEY,
    emp_name varchar(100) NOT NULL,
    dept_code varchar(10) NOT NULL REFERENCES department
);

CREATE TABLE item (
    item_code varchar(10) PRIMARY KEY,
    item_name varchar(100) NOT NULL
);

-- A uniform request document, raised by an HR officer or a head of department.
CREATE TABLE uniform_request (
    doc_no integer PRIMARY KEY,
    doc_date date NOT NULL,
    requested_by varchar(10) NOT NULL REFERENCES employee
);

CREATE TABLE request_line (
    serial serial PRIMARY KEY,
    doc_no integer NOT NULL REFERENCES uniform_request,
    dept_code varchar(10) NOT NULL REFERENCES department,
    emp_code varchar(10) NOT NULL REFERENCES employee,
    item_code varchar(10) NOT NULL REFERENCES item,
    qty integer NOT NULL,
    issued_qty integer NOT NULL DEFAULT 0,
    issued_by varchar(10)
);

-- One row each time pieces of a request line are handed out.
CREATE TABLE issue_history (
    history_no serial PRIMARY KEY,
    issue_date timestamp NOT NULL,
    listing_no integer NOT NULL REFERENCES request_line,
    doc_no integer NOT NULL REFERENCES uniform_request,
    dept_code varchar(10) NOT NULL,
    emp_code varchar(10) NOT NULL,
    item_code varchar(10) NOT NULL,
    requested_qty integer NOT NULL,
    issued_qty integer NOT NULL,
    balance_qty integer NOT NULL,
    current_qty integer NOT NULL,
    user_code varchar(10) NOT NULL
);
