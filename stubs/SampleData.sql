-- Sample data standing in for what the main program's other screens enter: departments, employees, uniform items
-- and four uniform requests raised by HR or a head of department, some lines partly issued, one fully issued.
INSERT INTO department (dept_code, dept_name) VALUES
    ('HR', 'Human Resources'), ('HK', 'Housekeeping'), ('FB', 'Food and Beverage'), ('FO', 'Front Office');

INSERT INTO employee (emp_code, emp_name, dept_code) VALUES
    ('E100', 'Maria Lopez', 'HR'),
    ('E200', 'Ravi Kumar', 'HK'),
    ('E300', 'Anna Schmidt', 'FB'),
    ('E201', 'John Mensah', 'HK'),
    ('E202', 'Li Wei', 'HK'),
    ('E301', 'Omar Haddad', 'FB'),
    ('E302', 'Sara Novak', 'FB'),
    ('E401', 'Tom Baker', 'FO');

INSERT INTO item (item_code, item_name) VALUES
    ('U01', 'Shirt, white'), ('U02', 'Trousers, black'), ('U03', 'Apron'), ('U04', 'Chef coat'), ('U05', 'Cap'),
    ('U06', 'Blazer');

INSERT INTO uniform_request (doc_no, doc_date, requested_by) VALUES
    (1001, '2026-11-02', 'E100'),
    (1002, '2026-11-16', 'E200'),
    (1003, '2026-12-01', 'E300'),
    (1004, '2026-12-09', 'E100');

INSERT INTO request_line (doc_no, dept_code, emp_code, item_code, qty, issued_qty) VALUES
    (1001, 'FO', 'E401', 'U06', 2, 0),
    (1001, 'FO', 'E401', 'U01', 3, 1),
    (1001, 'HK', 'E201', 'U01', 3, 3),
    (1002, 'HK', 'E201', 'U02', 2, 0),
    (1002, 'HK', 'E202', 'U01', 4, 2),
    (1002, 'HK', 'E202', 'U05', 1, 0),
    (1003, 'FB', 'E301', 'U04', 3, 0),
    (1003, 'FB', 'E301', 'U03', 4, 1),
    (1003, 'FB', 'E302', 'U03', 2, 0),
    (1004, 'FO', 'E401', 'U02', 2, 0),
    (1004, 'HK', 'E202', 'U02', 2, 1);
